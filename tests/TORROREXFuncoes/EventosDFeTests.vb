Public Class EventosDFeTests

    Private Const Chave As String = "35240312345678000195550010000012341000012345"
    Private Shared ReadOnly Quando As New Date(2024, 3, 5, 10, 20, 30)

    Private Shared Function Ler(ByVal Xml As String) As Global.System.Xml.XmlDocument
        Dim Documento As New Global.System.Xml.XmlDocument
        Documento.LoadXml(Xml)
        Return Documento
    End Function

    Private Shared Function Valor(ByVal Documento As Global.System.Xml.XmlDocument, ByVal Nome As String) As String
        Dim No As Global.System.Xml.XmlNode = Documento.SelectSingleNode("//*[local-name()='" & Nome & "']")
        Return If(No Is Nothing, Nothing, No.InnerText)
    End Function

    ' The test certificate of NFEAssinaturaDigitalXMLTests (self-signed, password "teste").
    Private Shared Function CertificadoDeTeste() As Security.Cryptography.X509Certificates.X509Certificate2
        Dim Campo = GetType(NFEAssinaturaDigitalXMLTests).GetField("PfxTeste", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static)
        Return New Security.Cryptography.X509Certificates.X509Certificate2(Convert.FromBase64String(CStr(Campo.GetValue(Nothing))), "teste")
    End Function

    <Fact>
    Public Sub MontarEnvEvento_Manifestacao_LayoutDoAmbienteNacional()
        Dim Xml As String = TORROREXFuncoes.NFEEVE.MontarEnvEvento("1", TORROREXFuncoes.NFEEVE.OrgaoDoEvento("210210", Chave), "1", "12.345.678/0001-95",
                                                                  Chave, Quando, "210210", "1", "", "", "")
        Dim Documento = Ler(Xml)
        Dim Info = CType(Documento.SelectSingleNode("//*[local-name()='infEvento']"), Global.System.Xml.XmlElement)

        Assert.Equal("http://www.portalfiscal.inf.br/nfe", Documento.DocumentElement.NamespaceURI)
        Assert.Equal("1.00", Documento.DocumentElement.GetAttribute("versao"))
        Assert.Equal("ID210210" & Chave & "01", Info.GetAttribute("Id"))
        Assert.Equal("91", Valor(Documento, "cOrgao"))
        Assert.Equal("12345678000195", Valor(Documento, "CNPJ"))
        Assert.Equal("2024-03-05T10:20:30-03:00", Valor(Documento, "dhEvento"))
        Assert.Equal("Ciencia da Operacao", Valor(Documento, "descEvento"))
        Assert.Null(Valor(Documento, "xJust"))
    End Sub

    <Fact>
    Public Sub MontarEnvEvento_Cancelamento_VaiParaUFDaChaveComProtocoloEJustificativa()
        Dim Documento = Ler(TORROREXFuncoes.NFEEVE.MontarEnvEvento("7", TORROREXFuncoes.NFEEVE.OrgaoDoEvento("110111", Chave), "1", "12345678000195",
                                                                   Chave, Quando, "110111", "1", "", "Erro na digitacao dos valores", "135240000000001"))
        Assert.Equal("35", Valor(Documento, "cOrgao"))
        Assert.Equal("Cancelamento", Valor(Documento, "descEvento"))
        Assert.Equal("135240000000001", Valor(Documento, "nProt"))
        Assert.Equal("Erro na digitacao dos valores", Valor(Documento, "xJust"))
    End Sub

    <Fact>
    Public Sub MontarEnvEvento_InsucessoNaEntrega_JustificaSoOMotivo4()
        ' The screen hands the attempt over as its picker's value in the current culture.
        Dim Tentativa As String = New Date(2024, 3, 5, 9, 0, 0).ToString()
        Dim Outros = Ler(TORROREXFuncoes.NFEEVE.MontarEnvEvento("1", "91", "1", "12345678000195", Chave, Quando, "110192", "2", "", "", "",
                                                                Tentativa, "1", "1", "ignorada"))
        Dim Quatro = Ler(TORROREXFuncoes.NFEEVE.MontarEnvEvento("1", "91", "1", "12345678000195", Chave, Quando, "110192", "2", "", "", "",
                                                                Tentativa, "1", "4", "Destinatario mudou de endereco"))

        Assert.Equal("ID110192" & Chave & "02", CType(Outros.SelectSingleNode("//*[local-name()='infEvento']"), Global.System.Xml.XmlElement).GetAttribute("Id"))
        Assert.Equal("2024-03-05T09:00:00-03:00", Valor(Outros, "dhTentativaEntrega"))
        Assert.NotEmpty(Valor(Outros, "hashTentativaEntrega"))
        Assert.Null(Valor(Outros, "xJustMotivo"))
        Assert.Equal("Destinatario mudou de endereco", Valor(Quatro, "xJustMotivo"))
    End Sub

    <Fact>
    Public Sub EventoAssinado_VoltaNaConsultaComoLinhaDeEventoECancelamento()
        Dim Pedido As String = TORROREXFuncoes.NFEEVE.MontarEnvEvento("1", "35", "1", "12345678000195", Chave, Quando, "110111", "1", "", "Nota emitida em duplicidade", "135240000000001")
        Dim Assinado As String = New TORROREXFuncoes.NFEAssinaturaDigitalXML("", TORROREXFuncoes.NFEAssinaturaDigitalXML.CertificadoCriterio.CriterioB, False, CertificadoDeTeste()).AssinarXML(Pedido, "infEvento")
        Dim Retorno As String = "<retEnvEvento xmlns=""http://www.portalfiscal.inf.br/nfe"" versao=""1.00""><cStat>128</cStat><retEvento versao=""1.00""><infEvento>" &
                                "<verAplic>SP_EVENTOS</verAplic><cStat>135</cStat><xMotivo>Evento registrado e vinculado a NF-e</xMotivo><chNFe>" & Chave & "</chNFe>" &
                                "<dhRegEvento>2024-03-05T10:21:00-03:00</dhRegEvento><nProt>135240000000999</nProt></infEvento></retEvento></retEnvEvento>"
        Dim Consulta As String = "<retConsSitNFe xmlns=""http://www.portalfiscal.inf.br/nfe"" versao=""4.00""><cStat>101</cStat><xMotivo>Cancelamento de NF-e homologado</xMotivo>" &
                                 TORROREXFuncoes.NFEEVE.MontarProcEvento(Assinado, Retorno) & "</retConsSitNFe>"
        Dim Servico As New TORROREXFuncoes.NFE

        Servico.LerResposta(Consulta)

        Assert.Equal("101", Servico.CodigoResposta)
        Assert.True(Servico.HouveRespostaEventoDeCancelamento)
        Dim Linha As DataRow = Servico.TabelaEventos.Rows(0)
        Assert.Equal(Chave, Linha("ChaveAcessoDOC"))
        Assert.Equal("110111", Linha("tpEvento"))
        Assert.Equal("12345678000195", Linha("CNPJCPFAutorEvento"))
        Assert.Equal("Nota emitida em duplicidade", Linha("xJust"))
        Assert.Equal("135-Evento registrado e vinculado a NF-e", Linha("MensagemResposta"))
        Assert.Equal("135240000000999", Linha("ProtocoloSefaz"))
        Assert.Equal("2024-03-05 10:21:00", Linha("DataHoraRecibo"))
        ' The kept event XML still carries a valid signature.
        Dim Evento As New Global.System.Xml.XmlDocument With {.PreserveWhitespace = True}
        Evento.LoadXml(CStr(Linha("EventoXML")))
        Dim Assinatura As New Security.Cryptography.Xml.SignedXml(Evento)
        Assinatura.LoadXml(CType(Evento.GetElementsByTagName("Signature", Security.Cryptography.Xml.SignedXml.XmlDsigNamespaceUrl)(0), Global.System.Xml.XmlElement))
        Assert.True(Assinatura.CheckSignature())
    End Sub

    <Fact>
    Public Sub LerResposta_SituacaoAutorizada_TomaOProtocoloDaNota()
        Dim Servico As New TORROREXFuncoes.NFE
        Servico.LerResposta("<retConsSitNFe xmlns=""http://www.portalfiscal.inf.br/nfe"" versao=""4.00""><tpAmb>1</tpAmb><cStat>100</cStat><xMotivo>Autorizado o uso da NF-e</xMotivo>" &
                            "<protNFe versao=""4.00""><infProt><chNFe>" & Chave & "</chNFe><dhRecbto>2024-03-05T10:20:30-03:00</dhRecbto><nProt>135240000000001</nProt>" &
                            "<digVal>abc=</digVal><cStat>100</cStat><xMotivo>Autorizado o uso da NF-e</xMotivo></infProt></protNFe></retConsSitNFe>")

        Assert.Equal("100", Servico.CodigoResposta)
        Assert.Equal("135240000000001", Servico.ProtocoloSefaz)
        Assert.Equal("abc=", Servico.digVal)
        Assert.Equal("2024-03-05 10:20:30", Servico.DataHoraRecibo)
        Assert.False(Servico.HouveRespostaEventoDeCancelamento)
        Assert.Equal(0, Servico.TabelaEventos.Rows.Count)
    End Sub

    <Fact>
    Public Sub LerResposta_ConsultaCadastro_LeSituacaoECredenciamento()
        Dim Servico As New TORROREXFuncoes.NFE
        Servico.LerResposta("<retConsCad xmlns=""http://www.portalfiscal.inf.br/nfe"" versao=""2.00""><infCons><cStat>111</cStat><xMotivo>Consulta cadastro com uma ocorrencia</xMotivo>" &
                            "<UF>SP</UF><infCad><IE>123456789110</IE><CNPJ>12345678000195</CNPJ><UF>SP</UF><cSit>1</cSit><indCredNFe>2</indCredNFe></infCad></infCons></retConsCad>")

        Assert.Equal("111", Servico.CodigoResposta)
        Assert.Equal("123456789110", Servico.IE)
        Assert.Equal("1", Servico.cSit)
        Assert.Equal("2", Servico.indCredNFe)
    End Sub

    <Fact>
    Public Sub LerResposta_EnvioDeEvento_TomaOResultadoDoEvento()
        Dim Servico As New TORROREXFuncoes.NFE
        Servico.LerResposta("<retEnvEvento xmlns=""http://www.portalfiscal.inf.br/nfe"" versao=""1.00""><cStat>128</cStat><xMotivo>Lote de evento processado</xMotivo>" &
                            "<retEvento versao=""1.00""><infEvento><cStat>573</cStat><xMotivo>Rejeicao: Duplicidade de evento</xMotivo></infEvento></retEvento></retEnvEvento>")

        Assert.Equal("573", Servico.CodigoResposta)
        Assert.Equal("Rejeicao: Duplicidade de evento", Servico.MensagemResposta)
        Assert.Equal("", Servico.ProtocoloSefaz)
    End Sub

    <Fact>
    Public Sub ConteudoDoResultado_TiraODocumentoDoEnvelopeEAcusaFalha()
        Dim Envelope As String = "<soap:Envelope xmlns:soap=""http://www.w3.org/2003/05/soap-envelope""><soap:Body>" &
                                 "<nfeResultMsg xmlns=""http://www.portalfiscal.inf.br/nfe/wsdl/NFeConsultaProtocolo4""><retConsSitNFe xmlns=""http://www.portalfiscal.inf.br/nfe"" versao=""4.00"">" &
                                 "<cStat>217</cStat></retConsSitNFe></nfeResultMsg></soap:Body></soap:Envelope>"
        Dim Falha As String = "<soap:Envelope xmlns:soap=""http://www.w3.org/2003/05/soap-envelope""><soap:Body><soap:Fault><soap:Reason>Servidor ocupado</soap:Reason></soap:Fault></soap:Body></soap:Envelope>"

        Assert.Equal("retConsSitNFe", Ler(TORROREXFuncoes.NFE.ConteudoDoResultado(Envelope)).DocumentElement.LocalName)
        Assert.Contains("Servidor ocupado", Assert.ThrowsAny(Of Exception)(Function() TORROREXFuncoes.NFE.ConteudoDoResultado(Falha)).Message)
    End Sub

    <Fact>
    Public Sub NFEExecutaWebServices_SemEnderecoDaUF_RespondeMenos01SemChamar()
        Dim Pasta As String = IO.Path.Combine(IO.Path.GetTempPath, "h13nfe" & Guid.NewGuid.ToString("N"))
        IO.Directory.CreateDirectory(Pasta)
        Dim Servico As New TORROREXFuncoes.NFE With {.ChaveAcessoNFE = "99" & Chave.Substring(2), .NomeDadosXML = "", .NomeRespostaXML = ""}

        Servico.NFEExecutaWebServices("", TORROREXFuncoes.NFE.UrlWSDL.NfeConsulta, Pasta, CertificadoDeTeste())

        Assert.Equal("-01", Servico.CodigoResposta)
        Assert.Contains("Não Configurado", Servico.MensagemResposta)
        Assert.Equal("", Servico.EnderecoURL)
        IO.Directory.Delete(Pasta, True)
    End Sub

    <Fact>
    Public Sub MontarXMLCompleto_JuntaANotaAoProtocoloERecusaOQueNaoENFe()
        Dim Arquivo As String = IO.Path.GetTempFileName
        Dim NFe As String = "<NFe xmlns=""http://www.portalfiscal.inf.br/nfe""><infNFe Id=""NFe" & Chave & """ versao=""4.00""><ide><nNF>1234</nNF></ide></infNFe></NFe>"
        Dim Servico As New TORROREXFuncoes.NFE

        Assert.True(Servico.MontarXMLCompleto(Arquivo, NFe, "2024-03-05T10:20:30-03:00", "4.00", "4.00", "135240000000001", "abc="))
        Dim Proc = Ler(IO.File.ReadAllText(Arquivo))
        Assert.Equal("nfeProc", Proc.DocumentElement.LocalName)
        Assert.Equal("1234", Valor(Proc, "nNF"))
        Assert.Equal(Chave, Valor(Proc, "chNFe"))
        Assert.Equal("135240000000001", Valor(Proc, "nProt"))
        Assert.False(Servico.MontarXMLCompleto(Arquivo, "<CTe xmlns=""http://www.portalfiscal.inf.br/cte""/>", "", "4.00", "4.00", "", ""))
        IO.File.Delete(Arquivo)
    End Sub

End Class
