''' <summary>
''' One query to the SEFAZ web services of the NF-e/CT-e (situation of a key, events, taxpayer
''' registry) and what came back. The request is written to NomeDadosXML and the answer to
''' NomeRespostaXML; the answer fills CodigoResposta (cStat), MensagemResposta (xMotivo),
''' ProtocoloSefaz, DataHoraRecibo, digVal, the registry fields (IE, cSit, indCredNFe) and
''' TabelaEventos (the events of the key, one row per procEventoNFe/procEventoCTe).
''' The call goes either straight to the SEFAZ with the certificate (NFEExecutaWebServices,
''' CTEExecutaWebServices) or through the program's own centralized service RFDWS
''' (ExecutaWebServicesConsulta*), which holds the certificates. The addresses come from
''' TORROREX.INI beside the program: section URLWEBSERVICES, key MODELO_SERVICO_UF_AMBIENTE
''' (e.g. NFE_NfeConsulta_SP_1), and the RFDWS address from RFDMONITORSERVICES/URLRFDWS.
''' A failed call gives CodigoResposta "-01" and the reason in MensagemResposta, as the
''' web service clients of RalvaNia do.
''' </summary>
Public Class NFE

    ''' <summary>The SEFAZ services called through this class.</summary>
    Public Enum UrlWSDL
        NfeConsulta = 5
        ConsultaCadastro = 7
        RecepcaoEvento = 8
    End Enum

    Public Const NamespaceNFe As String = "http://www.portalfiscal.inf.br/nfe"
    Public Const NamespaceCTe As String = "http://www.portalfiscal.inf.br/cte"

    Public Ambiente As String = "1"
    ''' <summary>UF of the service: the IBGE code ("35") or the abbreviation ("SP").</summary>
    Public UF As String = ""
    Public CertificadoSerial As String = ""
    Public ChaveAcessoNFE As String = ""
    Public IE As String = ""
    Public CNPJDestinatario As String = ""
    Public VersaoDados As String = "4.00"
    Public NomeDadosXML As String = ""
    Public NomeRespostaXML As String = ""
    Public EnderecoURL As String = ""

    Public CodigoResposta As String = ""
    Public MensagemResposta As String = ""
    Public ProtocoloSefaz As String = ""
    Public DataHoraRecibo As String = ""
    Public digVal As String = ""
    Public MsgSefaz As String = ""
    Public CodMsgSefaz As String = ""
    Public cSit As String = ""
    Public indCredNFe As String = ""
    ''' <summary>The whole answer, as saved in NomeRespostaXML.</summary>
    Public RespostaXML As String = ""

    ''' <summary>The events of the key (columns of table RFDNFEEVE).</summary>
    Public TabelaEventos As DataTable
    Public HouveRespostaEventoDeCancelamento As Boolean = False

    Public Sub New()
        TabelaEventos = NovaTabelaEventos()
    End Sub

    ''' <summary>An empty table of events with the columns of RFDNFEEVE.</summary>
    Public Shared Function NovaTabelaEventos() As DataTable
        Dim Tabela As New DataTable("Eventos")
        For Each Coluna As String In New String() {"ChaveAcessoDOC", "tpEvento", "nSeqEvento", "CNPJCPFAutorEvento", "verEvento", "descEvento",
                                                   "xCorrecao", "xJust", "DataEvento", "AmbienteSubmetido", "DataHoraEnvio", "VersaoAplicProcesamento",
                                                   "CodigoResposta", "MensagemResposta", "CNPJCPFDest", "EmailDest", "DataHoraRecibo", "ProtocoloSefaz", "EventoXML"}
            Tabela.Columns.Add(Coluna, GetType(String))
        Next
        Return Tabela
    End Function

#Region "Requests"
    ''' <summary>consSitNFe (or consSitCTe) of the key.</summary>
    Public Shared Function MontarConsultaSituacao(ByVal Chave As String, ByVal Ambiente As String, ByVal Versao As String, Optional ByVal CTe As Boolean = False) As String
        Dim Raiz As String = If(CTe, "consSitCTe", "consSitNFe")
        Dim Ns As String = If(CTe, NamespaceCTe, NamespaceNFe)
        Dim Tag As String = If(CTe, "chCTe", "chNFe")
        Return "<" & Raiz & " xmlns=""" & Ns & """ versao=""" & Versao & """><tpAmb>" & Ambiente & "</tpAmb><xServ>CONSULTAR</xServ><" & Tag & ">" &
               Chave.Trim & "</" & Tag & "></" & Raiz & ">"
    End Function

    ''' <summary>ConsCad of a taxpayer of the UF by CNPJ (or CPF, 11 digits) and IE.</summary>
    Public Shared Function MontarConsultaCadastro(ByVal SiglaUF As String, ByVal CNPJ As String, ByVal IE As String, ByVal Versao As String) As String
        Dim Documento As String = New String(If(CNPJ, "").Where(AddressOf Char.IsDigit).ToArray)
        Dim Filtro As String
        If If(IE, "").Trim.Length <> 0 Then
            Filtro = "<IE>" & New String(IE.Where(AddressOf Char.IsDigit).ToArray) & "</IE>"
        ElseIf Documento.Length = 11 Then
            Filtro = "<CPF>" & Documento & "</CPF>"
        Else
            Filtro = "<CNPJ>" & Documento & "</CNPJ>"
        End If
        Return "<ConsCad xmlns=""" & NamespaceNFe & """ versao=""" & Versao & """><infCons><xServ>CONS-CAD</xServ><UF>" & SiglaUF & "</UF>" &
               Filtro & "</infCons></ConsCad>"
    End Function
#End Region

#Region "Answers"
    Private Shared Function Texto(ByVal No As Xml.XmlNode, ByVal Nome As String) As String
        If No Is Nothing Then Return ""
        For Each Achado As Xml.XmlNode In No.SelectNodes(".//*[local-name()='" & Nome & "']")
            Return Achado.InnerText.Trim
        Next
        Return ""
    End Function

    Private Shared Function Primeiro(ByVal No As Xml.XmlNode, ByVal Nome As String) As Xml.XmlNode
        If No Is Nothing Then Return Nothing
        Return No.SelectSingleNode(".//*[local-name()='" & Nome & "']")
    End Function

    ''' <summary>
    ''' Reads an answer of the SEFAZ (retConsSitNFe, retConsSitCTe, retConsCad, retEnvEvento) or
    ''' of the error document (retRFDMonitor) into the fields. The situation of the key comes
    ''' from protNFe/protCTe when present (cStat 100, 101...), else from the root; the events
    ''' from each procEventoNFe/procEventoCTe.
    ''' </summary>
    Public Sub LerResposta(ByVal XML As String)
        RespostaXML = If(XML, "")
        CodigoResposta = "" : MensagemResposta = "" : ProtocoloSefaz = "" : DataHoraRecibo = "" : digVal = ""
        MsgSefaz = "" : CodMsgSefaz = "" : cSit = "" : indCredNFe = ""
        TabelaEventos.Rows.Clear()
        HouveRespostaEventoDeCancelamento = False

        Dim Documento As New Xml.XmlDocument
        Documento.XmlResolver = Nothing
        Documento.LoadXml(RespostaXML)
        Dim Raiz As Xml.XmlElement = Documento.DocumentElement

        Dim Situacao As Xml.XmlNode = Raiz.SelectSingleNode("*[local-name()='cStat']")
        CodigoResposta = If(Situacao Is Nothing, Texto(Raiz, "cStat"), Situacao.InnerText.Trim)
        Dim Motivo As Xml.XmlNode = Raiz.SelectSingleNode("*[local-name()='xMotivo']")
        MensagemResposta = If(Motivo Is Nothing, Texto(Raiz, "xMotivo"), Motivo.InnerText.Trim)
        MsgSefaz = Texto(Raiz, "xMsg")
        CodMsgSefaz = Texto(Raiz, "cMsg")
        DataHoraRecibo = DataHora(Texto(Raiz, "dhRecbto"))

        Dim Protocolo As Xml.XmlNode = Primeiro(Raiz, "infProt")
        If Protocolo IsNot Nothing Then
            CodigoResposta = Texto(Protocolo, "cStat")
            MensagemResposta = Texto(Protocolo, "xMotivo")
            ProtocoloSefaz = Texto(Protocolo, "nProt")
            DataHoraRecibo = DataHora(Texto(Protocolo, "dhRecbto"))
            digVal = Texto(Protocolo, "digVal")
        End If

        Dim Cadastro As Xml.XmlNode = Primeiro(Raiz, "infCad")
        If Cadastro IsNot Nothing Then
            IE = Texto(Cadastro, "IE")
            cSit = Texto(Cadastro, "cSit")
            indCredNFe = Texto(Cadastro, "indCredNFe")
        End If

        For Each Evento As Xml.XmlNode In Raiz.SelectNodes(".//*[local-name()='procEventoNFe' or local-name()='procEventoCTe']")
            AdicionaEvento(Evento)
        Next
        ' The answer to a sent event (retEnvEvento) carries its result in retEvento/infEvento.
        If Raiz.LocalName = "retEnvEvento" Then
            Dim Retorno As Xml.XmlNode = Primeiro(Raiz, "retEvento")
            If Retorno IsNot Nothing Then
                CodigoResposta = Texto(Retorno, "cStat")
                MensagemResposta = Texto(Retorno, "xMotivo")
                ProtocoloSefaz = Texto(Retorno, "nProt")
                DataHoraRecibo = DataHora(Texto(Retorno, "dhRegEvento"))
            End If
        End If
    End Sub

    ''' <summary>"2024-03-05T10:20:30-03:00" as "2024-03-05 10:20:30" (the form CDate and the base read); other text as it is.</summary>
    Public Shared Function DataHora(ByVal Valor As String) As String
        Dim Limpo As String = If(Valor, "").Trim
        If Limpo.Length >= 19 AndAlso Limpo.Chars(10) = "T"c Then Return Limpo.Substring(0, 10) & " " & Limpo.Substring(11, 8)
        Return Limpo
    End Function

    ''' <summary>A row of TabelaEventos from a procEventoNFe/procEventoCTe (event and its answer).</summary>
    Public Sub AdicionaEvento(ByVal Proc As Xml.XmlNode)
        Dim Pedido As Xml.XmlNode = Primeiro(Proc, "evento")
        Dim Resposta As Xml.XmlNode = Primeiro(Proc, "retEvento")
        Dim Linha As DataRow = TabelaEventos.NewRow
        Dim Chave As String = Texto(Pedido, "chNFe")
        If Chave = "" Then Chave = Texto(Pedido, "chCTe")
        Linha("ChaveAcessoDOC") = Chave
        Linha("tpEvento") = Texto(Pedido, "tpEvento")
        Linha("nSeqEvento") = Texto(Pedido, "nSeqEvento")
        Dim Autor As String = Texto(Primeiro(Pedido, "infEvento"), "CNPJ")
        If Autor = "" Then Autor = Texto(Primeiro(Pedido, "infEvento"), "CPF")
        Linha("CNPJCPFAutorEvento") = Autor
        Linha("verEvento") = Texto(Pedido, "verEvento")
        Linha("descEvento") = Texto(Pedido, "descEvento")
        Linha("xCorrecao") = Texto(Pedido, "xCorrecao")
        Linha("xJust") = Texto(Pedido, "xJust")
        Dim Envio As String = DataHora(Texto(Pedido, "dhEvento"))
        Linha("DataEvento") = If(Envio.Length >= 10, Envio.Substring(0, 10).Replace("-", "/"), Envio)
        Linha("AmbienteSubmetido") = Texto(Pedido, "tpAmb")
        Linha("DataHoraEnvio") = Envio
        Linha("VersaoAplicProcesamento") = Texto(Resposta, "verAplic")
        Linha("CodigoResposta") = Texto(Resposta, "cStat")
        Linha("MensagemResposta") = Texto(Resposta, "cStat") & "-" & Texto(Resposta, "xMotivo")
        Dim Destinatario As String = Texto(Resposta, "CNPJDest")
        If Destinatario = "" Then Destinatario = Texto(Resposta, "CPFDest")
        Linha("CNPJCPFDest") = Destinatario
        Linha("EmailDest") = Texto(Resposta, "emailDest")
        Linha("DataHoraRecibo") = DataHora(Texto(Resposta, "dhRegEvento"))
        Linha("ProtocoloSefaz") = Texto(Resposta, "nProt")
        Linha("EventoXML") = "<?xml version=""1.0"" encoding=""UTF-8""?>" & Proc.OuterXml
        TabelaEventos.Rows.Add(Linha)
        If Linha("tpEvento").ToString = "110111" AndAlso (Linha("CodigoResposta").ToString = "135" OrElse Linha("CodigoResposta").ToString = "155") Then
            HouveRespostaEventoDeCancelamento = True
        End If
    End Sub

    ''' <summary>The error answer that the web service clients write when a call fails.</summary>
    Public Shared Function RespostaDeErro(ByVal Mensagem As String) As String
        Return "<?xml version=""1.0"" encoding=""UTF-8""?><retRFDMonitor xmlns=""" & NamespaceNFe & """><cStat>-01</cStat><xMotivo>ERRO: " &
               Security.SecurityElement.Escape(Left(If(Mensagem, ""), 255)) & "</xMotivo></retRFDMonitor>"
    End Function
#End Region

#Region "Transport"
    ''' <summary>The address of a service for a model, UF (code or abbreviation) and environment, from TORROREX.INI; "" when none.</summary>
    Public Shared Function EnderecoServico(ByVal Modelo As String, ByVal Servico As String, ByVal UF As String, ByVal Ambiente As String) As String
        Dim Sigla As String = SiglaDaUF(UF)
        Dim Arquivo As String = System.AppDomain.CurrentDomain.BaseDirectory & "TORROREX.INI"
        Return TORROREXMonitorFuncoes.INIRead(Arquivo, "URLWEBSERVICES", Modelo & "_" & Servico & "_" & Sigla & "_" & If(Ambiente, "1").Trim, "").Trim
    End Function

    ''' <summary>"SP" from "35" or "SP".</summary>
    Public Shared Function SiglaDaUF(ByVal UF As String) As String
        Dim Valor As String = If(UF, "").Trim.ToUpper
        If Valor.Length = 2 AndAlso Char.IsDigit(Valor.Chars(0)) Then
            For Each Sigla As String In New String() {"AC", "AL", "AM", "AP", "BA", "CE", "DF", "ES", "GO", "MA", "MG", "MS", "MT", "PA", "PB", "PE", "PI", "PR", "RJ", "RN", "RO", "RR", "RS", "SC", "SE", "SP", "TO"}
                If TORROREXMonitorFuncoes.CodigoUFCodigo(Sigla) = Valor Then Return Sigla
            Next
        End If
        Return Valor
    End Function

    ''' <summary>
    ''' Posts Dados (an XML document) to a SEFAZ web service in a SOAP 1.2 envelope
    ''' (nfeDadosMsg/cteDadosMsg of the WSDL's namespace) with the client certificate and returns
    ''' the document inside the result element of the answer.
    ''' </summary>
    Public Shared Function EnviarSOAP(ByVal URL As String, ByVal NamespaceWSDL As String, ByVal Dados As String, ByVal Certificado As Security.Cryptography.X509Certificates.X509Certificate2,
                                      Optional ByVal ElementoDados As String = "nfeDadosMsg") As String
        Dim Envelope As String = "<?xml version=""1.0"" encoding=""utf-8""?>" &
            "<soap12:Envelope xmlns:xsi=""http://www.w3.org/2001/XMLSchema-instance"" xmlns:xsd=""http://www.w3.org/2001/XMLSchema"" xmlns:soap12=""http://www.w3.org/2003/05/soap-envelope"">" &
            "<soap12:Body><" & ElementoDados & " xmlns=""" & NamespaceWSDL & """>" & SemDeclaracao(Dados) & "</" & ElementoDados & "></soap12:Body></soap12:Envelope>"
        Net.ServicePointManager.SecurityProtocol = Net.SecurityProtocolType.Tls12
        Dim Pedido As Net.HttpWebRequest = CType(Net.WebRequest.Create(URL), Net.HttpWebRequest)
        Pedido.Method = "POST"
        Pedido.ContentType = "application/soap+xml; charset=utf-8"
        If Certificado IsNot Nothing Then Pedido.ClientCertificates.Add(Certificado)
        Dim Bytes As Byte() = System.Text.Encoding.UTF8.GetBytes(Envelope)
        Pedido.ContentLength = Bytes.Length
        Using Corpo As IO.Stream = Pedido.GetRequestStream()
            Corpo.Write(Bytes, 0, Bytes.Length)
        End Using
        Dim Resposta As String
        Using Retorno As Net.WebResponse = Pedido.GetResponse(), Leitor As New IO.StreamReader(Retorno.GetResponseStream(), System.Text.Encoding.UTF8)
            Resposta = Leitor.ReadToEnd
        End Using
        Return ConteudoDoResultado(Resposta)
    End Function

    ''' <summary>The document inside the Body's result element of a SOAP answer (e.g. retConsSitNFe inside nfeResultMsg).</summary>
    Public Shared Function ConteudoDoResultado(ByVal Envelope As String) As String
        Dim Documento As New Xml.XmlDocument
        Documento.XmlResolver = Nothing
        Documento.LoadXml(Envelope)
        Dim Corpo As Xml.XmlNode = Documento.SelectSingleNode("//*[local-name()='Body']")
        If Corpo Is Nothing OrElse Corpo.FirstChild Is Nothing Then Throw New Exception("Resposta do Web Service sem conteúdo.")
        Dim Resultado As Xml.XmlNode = Corpo.FirstChild
        If Resultado.LocalName = "Fault" Then Throw New Exception("Web Service: " & Resultado.InnerText.Trim)
        Dim Conteudo As Xml.XmlNode = Resultado
        While Conteudo.FirstChild IsNot Nothing AndAlso Conteudo.FirstChild.NodeType = Xml.XmlNodeType.Element AndAlso
              (Conteudo.LocalName.EndsWith("Result") Or Conteudo.LocalName.EndsWith("ResultMsg") Or Conteudo.LocalName.EndsWith("Response"))
            Conteudo = Conteudo.FirstChild
        End While
        Return Conteudo.OuterXml
    End Function

    Private Shared Function SemDeclaracao(ByVal XML As String) As String
        Dim Texto As String = If(XML, "").Trim
        If Texto.StartsWith("<?xml") Then Texto = Texto.Substring(Texto.IndexOf("?>") + 2).Trim
        Return Texto
    End Function

    ''' <summary>Writes the request, calls, and reads and saves the answer (or the error answer).</summary>
    Private Sub Executar(ByVal Pedido As String, ByVal Chamada As Func(Of String, String))
        If NomeDadosXML.Trim.Length <> 0 Then IO.File.WriteAllText(NomeDadosXML, Pedido, System.Text.Encoding.UTF8)
        Dim Resposta As String
        Try
            Resposta = Chamada(Pedido)
        Catch ex As Exception
            Resposta = RespostaDeErro(ex.Message)
        End Try
        LerResposta(Resposta)
        If NomeRespostaXML.Trim.Length <> 0 Then IO.File.WriteAllText(NomeRespostaXML, Resposta, System.Text.Encoding.UTF8)
    End Sub

    ''' <summary>
    ''' Calls the program's centralized service RFDWS (Executar) with the method and its input:
    ''' the service consults the SEFAZ with the certificate it keeps for the inbox (or the
    ''' public one, OpcaoCertificadoPublico "S") and answers with the SEFAZ document.
    ''' </summary>
    Public Shared Function ExecutarRFDWS(ByVal IDCentralizador As String, ByVal Identificacao As String, ByVal Metodo As String, ByVal Entrada As String) As String
        Dim Endereco As String = TORROREXMonitorFuncoes.INIRead(System.AppDomain.CurrentDomain.BaseDirectory & "TORROREX.INI", "RFDMONITORSERVICES", "URLRFDWS", "").Trim
        If Endereco.Length = 0 Then Throw New Exception("Endereço do Serviço RFDWS Não Configurado (TORROREX.INI, RFDMONITORSERVICES/URLRFDWS).")
        Dim Parametro As String = MontarParametroRFDWS(IDCentralizador, Identificacao, Metodo, Entrada)
        Dim Envelope As String = "<?xml version=""1.0"" encoding=""utf-8""?><soap:Envelope xmlns:soap=""http://schemas.xmlsoap.org/soap/envelope/""><soap:Body>" &
            "<Executar xmlns=""http://tempuri.org/""><ParametroEntradaXML>" & Security.SecurityElement.Escape(Parametro) & "</ParametroEntradaXML><XML></XML>" &
            "<MensagemSaidaXML></MensagemSaidaXML><MensagemSaidaTXT></MensagemSaidaTXT></Executar></soap:Body></soap:Envelope>"
        Dim Pedido As Net.HttpWebRequest = CType(Net.WebRequest.Create(Endereco), Net.HttpWebRequest)
        Pedido.Method = "POST"
        Pedido.ContentType = "text/xml; charset=utf-8"
        Pedido.Headers.Add("SOAPAction", """http://tempuri.org/Executar""")
        Dim Bytes As Byte() = System.Text.Encoding.UTF8.GetBytes(Envelope)
        Using Corpo As IO.Stream = Pedido.GetRequestStream()
            Corpo.Write(Bytes, 0, Bytes.Length)
        End Using
        Dim Resposta As New Xml.XmlDocument
        Resposta.XmlResolver = Nothing
        Using Retorno As Net.WebResponse = Pedido.GetResponse(), Leitor As New IO.StreamReader(Retorno.GetResponseStream(), System.Text.Encoding.UTF8)
            Resposta.LoadXml(Leitor.ReadToEnd)
        End Using
        Dim Sucesso As String = Texto(Resposta.DocumentElement, "ExecutarResult")
        Dim SaidaXML As String = Texto(Resposta.DocumentElement, "MensagemSaidaXML")
        If Sucesso.ToLower <> "true" Then Throw New Exception(Texto(Resposta.DocumentElement, "MensagemSaidaTXT"))
        Return SaidaXML
    End Function

    ''' <summary>The input parameter of RFDWS (the same layout 003 sends for EnviarArquivoXML).</summary>
    Public Shared Function MontarParametroRFDWS(ByVal IDCentralizador As String, ByVal Identificacao As String, ByVal Metodo As String, ByVal Entrada As String) As String
        Return "<?xml version=""1.0"" encoding=""utf-8""?><RFDWS><Servico><Versao>001</Versao><Metodo>" & Metodo & "</Metodo></Servico>" &
               "<Credencial><Centralizador>" & Security.SecurityElement.Escape(If(IDCentralizador, "")) & "</Centralizador><CaixaEntrada>" &
               Security.SecurityElement.Escape(If(Identificacao, "")) & "</CaixaEntrada></Credencial><ParametroEntrada>" & Entrada & "</ParametroEntrada></RFDWS>"
    End Function
#End Region

#Region "Services"
    ''' <summary>
    ''' Straight to the SEFAZ of the key's UF with the certificate (an A3 token on this
    ''' machine); without one, the company's public certificate kept in ConnectionStringDB2.
    ''' </summary>
    Public Sub NFEExecutaWebServices(ByVal ConnectionStringDB2 As String, ByVal Servico As UrlWSDL, ByVal PathNFeXML As String,
                                     ByVal Certificado As Security.Cryptography.X509Certificates.X509Certificate2)
        If Certificado Is Nothing Then TORROREXMonitorFuncoes.RecuperaCertificadoPublicoTelveza(Certificado, CertificadoSerial, ConnectionStringDB2)
        PreparaArquivos(PathNFeXML, "NFe")
        Dim UFChave As String = If(ChaveAcessoNFE.Trim.Length >= 2, ChaveAcessoNFE.Trim.Substring(0, 2), UF)
        EnderecoURL = EnderecoServico("NFE", Servico.ToString, UFChave, Ambiente)
        If EnderecoURL.Length = 0 Then
            LerResposta(RespostaDeErro("Web Service " & Servico.ToString & " da UF " & SiglaDaUF(UFChave) & " Não Configurado."))
            Exit Sub
        End If
        Dim Cert As Security.Cryptography.X509Certificates.X509Certificate2 = Certificado
        Executar(MontarConsultaSituacao(ChaveAcessoNFE, Ambiente, VersaoDados),
                 Function(Dados) EnviarSOAP(EnderecoURL, "http://www.portalfiscal.inf.br/nfe/wsdl/NFeConsultaProtocolo4", Dados, Cert))
    End Sub

    ''' <summary>The CT-e counterpart (consSitCTe to CTeConsultaV4 of the key's UF).</summary>
    Public Sub CTEExecutaWebServices(ByVal PathNFeWSDL As String, ByVal Servico As UrlWSDL, ByVal PathNFeXML As String,
                                     ByVal Certificado As Security.Cryptography.X509Certificates.X509Certificate2)
        PreparaArquivos(PathNFeXML, "CTe")
        Dim UFChave As String = If(ChaveAcessoNFE.Trim.Length >= 2, ChaveAcessoNFE.Trim.Substring(0, 2), UF)
        EnderecoURL = EnderecoServico("CTE", Servico.ToString, UFChave, Ambiente)
        If EnderecoURL.Length = 0 Then
            LerResposta(RespostaDeErro("Web Service " & Servico.ToString & " de CT-e da UF " & SiglaDaUF(UFChave) & " Não Configurado."))
            Exit Sub
        End If
        Dim Cert As Security.Cryptography.X509Certificates.X509Certificate2 = Certificado
        Executar(MontarConsultaSituacao(ChaveAcessoNFE, Ambiente, VersaoDados, True),
                 Function(Dados) EnviarSOAP(EnderecoURL, "http://www.portalfiscal.inf.br/cte/wsdl/CTeConsultaV4", Dados, Cert, "cteDadosMsg"))
    End Sub

    ''' <summary>The situation and events of an NF-e key through RFDWS.</summary>
    Public Sub ExecutaWebServicesConsultaNFE(ByVal IDCentralizador As String, ByVal Identificacao As String, ByVal Chave As String, ByVal OpcaoCertificadoPublico As String, ByVal PathNFeXML As String)
        ChaveAcessoNFE = If(Chave, "").Trim
        PreparaArquivos(PathNFeXML, "NFe")
        EnderecoURL = EnderecoServico("NFE", UrlWSDL.NfeConsulta.ToString, Left(ChaveAcessoNFE, 2), Ambiente)
        Executar(MontarConsultaSituacao(ChaveAcessoNFE, Ambiente, VersaoDados),
                 Function(Dados) ExecutarRFDWS(IDCentralizador, Identificacao, "ConsultaNFE",
                                               "<OpcaoCertificadoPublico>" & OpcaoCertificadoPublico & "</OpcaoCertificadoPublico>" & SemDeclaracao(Dados)))
    End Sub

    ''' <summary>The situation and events of a CT-e key through RFDWS.</summary>
    Public Sub ExecutaWebServicesConsultaCTE(ByVal IDCentralizador As String, ByVal Identificacao As String, ByVal Chave As String, ByVal OpcaoCertificadoPublico As String, ByVal PathNFeXML As String)
        ChaveAcessoNFE = If(Chave, "").Trim
        PreparaArquivos(PathNFeXML, "CTe")
        EnderecoURL = EnderecoServico("CTE", UrlWSDL.NfeConsulta.ToString, Left(ChaveAcessoNFE, 2), Ambiente)
        Executar(MontarConsultaSituacao(ChaveAcessoNFE, Ambiente, VersaoDados, True),
                 Function(Dados) ExecutarRFDWS(IDCentralizador, Identificacao, "ConsultaCTE",
                                               "<OpcaoCertificadoPublico>" & OpcaoCertificadoPublico & "</OpcaoCertificadoPublico>" & SemDeclaracao(Dados)))
    End Sub

    ''' <summary>
    ''' The registry of a taxpayer (CNPJ and IE) in its UF through RFDWS. EnderecoURL stays ""
    ''' when the UF has no registry service (the caller tells the user so).
    ''' </summary>
    Public Sub ExecutaWebServicesConsultaCAD(ByVal IDCentralizador As String, ByVal Identificacao As String, ByVal CNPJ As String, ByVal IEConsulta As String,
                                             ByVal SiglaUF As String, ByVal OpcaoCertificadoPublico As String, ByVal PathNFeXML As String)
        EnderecoURL = EnderecoServico("NFE", UrlWSDL.ConsultaCadastro.ToString, SiglaUF, Ambiente)
        If EnderecoURL.Length = 0 Then Exit Sub
        PreparaArquivos(PathNFeXML, "CAD")
        Executar(MontarConsultaCadastro(SiglaDaUF(SiglaUF), CNPJ, IEConsulta, If(VersaoDados.Trim = "", "2.00", VersaoDados)),
                 Function(Dados) ExecutarRFDWS(IDCentralizador, Identificacao, "ConsultaCadastro",
                                               "<OpcaoCertificadoPublico>" & OpcaoCertificadoPublico & "</OpcaoCertificadoPublico>" & SemDeclaracao(Dados)))
    End Sub

    Private Sub PreparaArquivos(ByVal Pasta As String, ByVal Prefixo As String)
        Dim Base As String = If(Pasta, "").Trim
        If Base.Length = 0 Then Base = IO.Path.GetTempPath
        If NomeDadosXML.Trim.Length = 0 Then NomeDadosXML = IO.Path.Combine(Base, "Consulta" & Prefixo & "-ped.XML")
        If NomeRespostaXML.Trim.Length = 0 Then NomeRespostaXML = IO.Path.Combine(Base, "Consulta" & Prefixo & "-rec.XML")
    End Sub

    ''' <summary>
    ''' Writes the distributable NF-e (nfeProc: the NFe and its authorization protNFe) to
    ''' ArquivoXML. A document that already is an nfeProc is written as it is. Without a
    ''' protocol of its own, the one of the key's last consultation (ProtocoloSefaz, digVal) is
    ''' used when known; the NFe alone is written otherwise. False when the content is not an NF-e.
    ''' </summary>
    Public Function MontarXMLCompleto(ByVal ArquivoXML As String, ByVal ConteudoXML As String, ByVal DataHoraRecebimento As String, ByVal VersaoNFe As String,
                                      ByVal VersaoProc As String, ByVal Protocolo As String, ByVal DigestValue As String) As Boolean
        Dim Documento As New Xml.XmlDocument
        Documento.XmlResolver = Nothing
        Documento.PreserveWhitespace = True
        Documento.LoadXml(ConteudoXML)
        Dim Raiz As Xml.XmlElement = Documento.DocumentElement
        If Raiz.LocalName = "nfeProc" Then
            Documento.Save(ArquivoXML)
            Return True
        End If
        Dim NFe As Xml.XmlNode = If(Raiz.LocalName = "NFe", Raiz, Primeiro(Raiz, "NFe"))
        If NFe Is Nothing Then Return False
        Dim InfNFe As Xml.XmlElement = CType(Primeiro(NFe, "infNFe"), Xml.XmlElement)
        Dim Chave As String = If(InfNFe Is Nothing, "", InfNFe.GetAttribute("Id").Replace("NFe", ""))
        Dim nProt As String = If(Protocolo, "").Trim
        Dim Digest As String = If(DigestValue, "").Trim
        If nProt = "" And Chave = ChaveAcessoNFE.Trim Then nProt = ProtocoloSefaz.Trim : Digest = digVal.Trim
        Dim Saida As New System.Text.StringBuilder
        Saida.Append("<?xml version=""1.0"" encoding=""UTF-8""?>")
        Saida.Append("<nfeProc xmlns=""" & NamespaceNFe & """ versao=""" & If(VersaoProc, VersaoNFe) & """>")
        Saida.Append(NFe.OuterXml)
        If nProt <> "" Then
            Saida.Append("<protNFe versao=""" & VersaoNFe & """><infProt><tpAmb>" & Ambiente & "</tpAmb><verAplic></verAplic><chNFe>" & Chave & "</chNFe>")
            Saida.Append("<dhRecbto>" & Security.SecurityElement.Escape(If(DataHoraRecebimento, "")) & "</dhRecbto><nProt>" & nProt & "</nProt>")
            Saida.Append("<digVal>" & Digest & "</digVal><cStat>100</cStat><xMotivo>Autorizado o uso da NF-e</xMotivo></infProt></protNFe>")
        End If
        Saida.Append("</nfeProc>")
        IO.File.WriteAllText(ArquivoXML, Saida.ToString, New System.Text.UTF8Encoding(False))
        Return True
    End Function
#End Region

End Class
