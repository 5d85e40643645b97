Imports System.Net
Imports System.Xml
Imports System.Security.Cryptography.X509Certificates.X509Certificate2
Imports System.Security.Cryptography.X509Certificates
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Text

''' <summary>
''' Sends, queries and corrects fiscal files, and calls tax web services. The string-returning
''' methods report failures as text starting with "-001|". The ConsomeWebServices routines read a
''' request XML file and try to write a response XML file, which is an error document when the call
''' fails.
''' </summary>
Public Class RalvaNia
    ''' <summary>
    ''' The numbers do not follow declaration order; RecepcaoEventoSVRS is 13. In
    ''' ConsomeWebServicesCTE, only ConsultaNF_CTE leads to a service call.
    ''' </summary>
    Public Enum UrlWSDL
        Recepcao = 1
        RetRecepcao = 2
        Cancelamento = 3
        Inutilizacao = 4
        ConsultaNF_CTE = 5
        StatusServico = 6
        ConsultaCAD = 7
        RecepcaoEvento = 8
        RecepcaoEventoSVRS = 13
        NFeDistribuicaoDFe = 9
        DownloadNFE = 10
        ConsultaNFEDest = 11
        CTeDistribuicaoDFe = 12
    End Enum
    ''' <summary>
    ''' A first submission of any type goes to EnviarArquivo. A correction goes to RetificarArquivo
    ''' only for ECF. Both calls receive EnvioNormal True and empty observations.
    ''' </summary>
    Public Function SubirParaSefaz(ByVal CNPJ As String, ByVal Usuario As String, ByVal Senha As String, ByVal CategoriaUsuario As String, ByVal NomeArquivo As String, ByVal Conteudo As String, ByVal TipoArquivo As String, ByVal ProcessandoRetificacao As Boolean, ByVal UF As String) As String
        Try
            ' Sets TLS 1.2 for the whole process through ServicePointManager, which affects every
            ' later connection, not only this call.
            ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12

            If Not ProcessandoRetificacao Then
                Return Me.EnviarArquivo(CNPJ, Usuario, Senha, CategoriaUsuario, NomeArquivo, Conteudo, True, "", TipoArquivo, UF)
            ElseIf TipoArquivo = "ECF" Then
                Return Me.RetificarArquivo(CNPJ, Usuario, Senha, CategoriaUsuario, NomeArquivo, Conteudo, True, "", TipoArquivo, UF)
            Else
                ' On a correction, every type other than ECF reaches this line. The Catch turns it
                ' into "-001|" followed by the message.
                Throw New Exception("Retificação de Arquivo NF1 pelo WebService Não Suportada")
            End If
        Catch ex As Exception
            ' Every failure, including a CategoriaUsuario that cannot convert to Byte, is returned
            ' as text instead of being thrown.
            Return "-001|" & ex.Message
        End Try

    End Function
    ''' <summary>
    ''' Returns the trimmed service reply. It returns an empty string for an ECF file with a UF
    ''' other than SP, or for a TipoArquivo other than ECF or NF1. Unlike SubirParaSefaz, it neither
    ''' catches exceptions nor sets the TLS protocol.
    ''' </summary>
    Public Function EnviarArquivo(ByVal CNPJ As String, ByVal Usuario As String, ByVal Senha As String, ByVal CategoriaUsuario As String, ByVal NomeArquivo As String, ByVal ConteudoArquivo As String, ByVal EnvioNormal As Boolean, ByVal Observacoes As String, ByVal TipoArquivo As String, ByVal UF As String) As String
        Dim SREnvio As String = ""
        Dim SRSEFAZ As String = ""

        If (TipoArquivo = "ECF") Then
            ' Enviar Arquivo ECF para São Paulo
            If (UF = "SP") Then

                Dim oServico As New NFPECF.ArquivoCF
                Dim oAutenticacao As New NFPECF.Autenticacao
                oAutenticacao.CNPJ = CNPJ
                oAutenticacao.Usuario = Usuario
                oAutenticacao.Senha = Senha
                ' CType to Byte accepts numeric text from 0 to 255. For example, "3" becomes 3,
                ' while "300" or non-numeric text throws.
                oAutenticacao.CategoriaUsuario = CType(CategoriaUsuario, Byte)

                oServico.AutenticacaoValue = oAutenticacao
                ' The fourth argument is fixed text; the Observacoes parameter is not passed for
                ' ECF.
                SRSEFAZ = oServico.Enviar(NomeArquivo, ConteudoArquivo, EnvioNormal, "Enviado pelo RFDMonitor")
            End If
            SREnvio = SRSEFAZ.Trim

        End If


        ' The NF1 branch does not check UF and does not pass EnvioNormal to the service.
        If (TipoArquivo = "NF1") Then
            Dim oServico As New NFPNF1.ArquivoNF_Mod1
            Dim oAutenticacao As New NFPNF1.Autenticacao
            oAutenticacao.CNPJ = CNPJ
            oAutenticacao.Usuario = Usuario
            oAutenticacao.Senha = Senha
            oAutenticacao.CategoriaUsuario = CType(CategoriaUsuario, Byte)

            oServico.AutenticacaoValue = oAutenticacao
            SRSEFAZ = oServico.Enviar(NomeArquivo, ConteudoArquivo, Observacoes)
            SREnvio = SRSEFAZ.Trim

        End If

        Return SREnvio
    End Function

    ''' <summary>
    ''' Looks up the processing result for a protocol number, and failures are handled differently
    ''' per type. The ECF branch rethrows with a fixed explanation, while the NF1 branch shows a
    ''' message box and returns "-001|" text. In both branches, a Nothing reply becomes the "-001|"
    ''' regeneration message.
    ''' </summary>
    Public Function ConsultarArquivo(ByVal CNPJ As String, ByVal Usuario As String, ByVal Senha As String, ByVal CategoriaUsuario As String, ByVal NroProtocolo As String, ByVal TipoArquivo As String, ByVal UF As String) As String
        ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12

        Dim SREnvio As String = ""
        Dim Step_ As String = ""
        Dim SRSEFAZ As String = ""

        If (TipoArquivo = "ECF") Then
            If UF = "SP" Then
                Step_ = "Instanciando"

                Dim oServico As New NFPECF.ArquivoCF

                Step_ = "Estabelecendo Autenticacao"
                Dim oAutenticacao As New NFPECF.Autenticacao
                oAutenticacao.CNPJ = CNPJ
                oAutenticacao.Usuario = Usuario
                oAutenticacao.Senha = Senha
                oAutenticacao.CategoriaUsuario = CType(CategoriaUsuario, Byte)
                oServico.AutenticacaoValue = oAutenticacao

                Try
                    ' 30000 ms gives the query 30 seconds before it times out. The timeout is then
                    ' rewrapped by the Catch below.
                    oServico.Timeout = 30000 'Milliseconds
                    Step_ = "Consumindo " & oServico.Url & " - com Timeout: " & oServico.Timeout
                    SRSEFAZ = oServico.Consultar(NroProtocolo)
                    If SRSEFAZ Is Nothing Then
                        SRSEFAZ = "-001|Erro Na Captura do Arquivo por parte da SEFAZ. Arquivo Deve Ser Regerado e Enviado novamente a SEFAZ."
                    End If
                Catch ex As Exception
                    ' The new exception keeps only the original's message text; the original is
                    ' not attached as an inner exception.
                    Throw New Exception("Erro Na Captura do Arquivo por parte da SEFAZ. Arquivo Deve Ser Regerado e Enviado novamente a SEFAZ. - Erro: " & ex.Message)
                End Try


            End If
        End If

        If (TipoArquivo = "NF1") Then

            Dim oServico As New NFPNF1.ArquivoNF_Mod1
            Dim oAutenticacao As New NFPNF1.Autenticacao
            oAutenticacao.CNPJ = CNPJ
            oAutenticacao.Usuario = Usuario
            oAutenticacao.Senha = Senha
            oAutenticacao.CategoriaUsuario = CType(CategoriaUsuario, Byte)
            oServico.AutenticacaoValue = oAutenticacao

            Try
                SRSEFAZ = oServico.Consultar(NroProtocolo)
            Catch ex As Exception
                ' MsgBox blocks until a user closes it, so this branch needs an interactive
                ' session.
                MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
                SRSEFAZ = "-001|" & ex.Message
            End Try


            If SRSEFAZ Is Nothing Then
                SRSEFAZ = "-001|Erro Na Captura do Arquivo por parte da SEFAZ. Arquivo Deve Ser Regerado e Enviado novamente a SEFAZ."
            End If

            Return SRSEFAZ.Trim
        End If

        ' ECF replies leave through this line. So does the empty string for unmatched types or for
        ' an ECF file outside SP.
        Return SRSEFAZ.Trim
    End Function
    ''' <summary>
    ''' Sends a correction of an ECF file for SP only; every other combination returns an empty
    ''' string. EnvioNormal and Observacoes are passed through unchanged.
    ''' </summary>
    Public Function RetificarArquivo(ByVal CNPJ As String, ByVal Usuario As String, ByVal Senha As String, ByVal CategoriaUsuario As String, ByVal NomeArquivo As String, ByVal ConteudoArquivo As String, ByVal EnvioNormal As Boolean, ByVal Observacoes As String, ByVal TipoArquivo As String, ByVal UF As String) As String
        Dim SREnvio As String = ""
        Dim SRSEFAZ As String = ""

        If (TipoArquivo = "ECF") Then
            ' Enviar Arquivo ECF para São Paulo
            If (UF = "SP") Then

                Dim oServico As New NFPECF.ArquivoCF
                Dim oAutenticacao As New NFPECF.Autenticacao
                oAutenticacao.CNPJ = CNPJ
                oAutenticacao.Usuario = Usuario
                oAutenticacao.Senha = Senha
                oAutenticacao.CategoriaUsuario = CType(CategoriaUsuario, Byte)

                oServico.AutenticacaoValue = oAutenticacao
                SRSEFAZ = oServico.Retificar(NomeArquivo, ConteudoArquivo, EnvioNormal, Observacoes)
            End If
            SREnvio = SRSEFAZ.Trim

        End If

        Return SREnvio
    End Function
    ''' <summary>
    ''' Wraps the children of the reply node, not the node itself, in a new root named TagRaiz with
    ''' the NF-e namespace and a versao attribute. For example, TagRaiz "retConsSitNFe" and version
    ''' "2.00" give a retConsSitNFe root with versao = "2.00" around the reply's inner XML. The
    ''' values are concatenated without escaping.
    ''' </summary>
    Private Function MontaXMLResposta(ByRef RespostaWebServicesNFE As XmlNode, ByVal TagRaiz As String, ByVal cVersaoDados As String) As String
        'Monta o documento Resposta
        MontaXMLResposta = "<?xml version=""1.0"" encoding=""UTF-8""?>"
        MontaXMLResposta += "<" & TagRaiz & " xmlns = ""http://www.portalfiscal.inf.br/nfe"" versao = """ & cVersaoDados & """>"
        MontaXMLResposta += RespostaWebServicesNFE.InnerXml.ToString
        MontaXMLResposta += "</" & TagRaiz & ">"
    End Function

    ''' <summary>
    ''' Reads the request from ArquivoDadosXML, calls the CT-e service chosen by UrlWSDL, and writes
    ''' the wrapped reply to ArquivoRespostaXML. Nothing is returned, so the caller must read that
    ''' file. Only ConsultaNF_CTE makes a call; every other value ends in an error document.
    ''' </summary>
    Public Sub ConsomeWebServicesCTE(ByRef oCertificado As X509Certificate2,
                                     ByVal EnderecoURL As String,
                                     ByVal UrlWSDL As UrlWSDL,
                                     ByVal ArquivoDadosXML As String,
                                     ByVal ArquivoRespostaXML As String,
                                     ByVal cUF As String,
                                     ByVal cVersaoDados As String
                                     )
        Dim oDoc As XmlDocument
        Dim oRsp As XmlNode
        Dim RespostaXML As XmlDocument
        Dim Resultado As Object = ""

        Try
            'Carrega o arquivo XML com os dados do documento a ser enviado para a SEFAZ
            oDoc = New XmlDocument()
            ' Without a resolver, loading the request does not fetch external DTDs or entities.
            oDoc.XmlResolver = Nothing
            oDoc.Load(ArquivoDadosXML)
            If UrlWSDL = UrlWSDL.Recepcao Then         'Recepcao
            ElseIf UrlWSDL = UrlWSDL.RetRecepcao Then         'Consulta Retorno do Lote
            ElseIf UrlWSDL = UrlWSDL.Cancelamento Then         'Cancelamento
            ElseIf UrlWSDL = UrlWSDL.Inutilizacao Then         'Inutilização
            ElseIf UrlWSDL = UrlWSDL.ConsultaNF_CTE Then       'Consulta Situacao da NF / CTE
                Dim oClasseWS As New CTEConsultaCT.cteCabecMsg
                oClasseWS.cUF = cUF
                oClasseWS.versaoDados = cVersaoDados

                Dim oWS As New CTEConsultaCT.CteConsulta
                oWS.Url = EnderecoURL
                oWS.cteCabecMsgValue = oClasseWS
                ' The certificate is offered for TLS client authentication on this call.
                oWS.ClientCertificates.Add(oCertificado)

                oRsp = oWS.cteConsultaCT(oDoc)
                Resultado = MontaXMLResposta(oRsp, "retConsSitCTe", cVersaoDados)

            ElseIf UrlWSDL = UrlWSDL.StatusServico Then        'Consultar Status Servico
            ElseIf UrlWSDL = UrlWSDL.ConsultaCAD Then          'Consultar Cadastro
            End If
            ' An empty Resultado means no branch made a call. The Catch below then turns it into
            ' the "Serviço não suportado" error document.
            If CStr(Resultado) = "" Then
                Throw New Exception("Serviço não suportado")
            End If

        Catch ex As Exception
            'Monta documento com a mensagem de erro para enviar como resposta.
            Resultado = "<?xml version=""1.0"" encoding=""UTF-8""?>"
            Resultado &= "<retRFDMonitor xmlns=""http://www.portalfiscal.inf.br/nfe"">"
            Resultado &= "<cStat>-01</cStat>"
            ' The message is cut to its first 255 characters before escaping, so the escaped text
            ' can exceed 255 characters.
            Resultado = Resultado & "<xMotivo>ERRO: " & System.Security.SecurityElement.Escape(Mid(ex.Message, 1, 255)) & "</xMotivo>"
            Resultado &= "</retRFDMonitor>"
        Finally
            'Salva no HD o arquivo a ser devolvido
            RespostaXML = New XmlDocument
            ' The Finally block runs on both paths. Re-parsing means Save only writes well-formed
            ' XML. A parse or save error escapes to the caller, because nothing catches it here.
            RespostaXML.LoadXml(Resultado)
            RespostaXML.Save(ArquivoRespostaXML)
            oDoc = Nothing
            RespostaXML = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Follows the same read, call and write flow as ConsomeWebServicesCTE, but UrlWSDL is not
    ''' consulted. Every call goes to the NF-e situation query, and the reply is wrapped as
    ''' retConsSitNFe.
    ''' </summary>
    Public Sub ConsomeWebServicesNFC(ByRef oCertificado As X509Certificate2,
                               ByVal EnderecoURL As String,
                               ByVal UrlWSDL As UrlWSDL,
                               ByVal ArquivoDadosXML As String,
                               ByVal ArquivoRespostaXML As String,
                               ByVal cUF As String,
                               ByVal cVersaoDados As String
                               )
        Dim oDoc As XmlDocument
        Dim oRsp As XmlNode
        Dim Resultado As Object = ""

        Try
            'Carrega o arquivo XML com os dados do documento a ser enviado para a SEFAZ
            oDoc = New XmlDocument()
            oDoc.XmlResolver = Nothing
            oDoc.Load(ArquivoDadosXML)

            Dim oClasseWS As New NFEConsulta2.nfeCabecMsg()
            oClasseWS.cUF = cUF
            oClasseWS.versaoDados = cVersaoDados

            Dim oWS As New NFEConsulta2.NfeConsulta2
            oWS.Url = EnderecoURL
            oWS.nfeCabecMsgValue = oClasseWS
            oWS.ClientCertificates.Add(oCertificado)

            oRsp = oWS.nfeConsultaNF2(oDoc)
            Resultado = MontaXMLResposta(oRsp, "retConsSitNFe", cVersaoDados)

        Catch ex As Exception
            'Monta documento com a mensagem de erro para enviar como resposta.
            Resultado = "<?xml version=""1.0"" encoding=""UTF-8""?>"
            Resultado &= "<retRFDMonitor xmlns=""http://www.portalfiscal.inf.br/nfe"">"
            Resultado &= "<cStat>-01</cStat>"
            Resultado = Resultado & "<xMotivo>ERRO: " & System.Security.SecurityElement.Escape(Mid(ex.Message, 1, 255)) & "</xMotivo>"
            Resultado &= "</retRFDMonitor>"
        Finally
            'Salva no HD o arquivo a ser devolvido
            Dim RespostaXML As New XmlDocument
            RespostaXML.LoadXml(Resultado)
            RespostaXML.Save(ArquivoRespostaXML)
            oDoc = Nothing
            RespostaXML = Nothing
        End Try

    End Sub
    Public Enum WSServicoNFS
        ConsultaNFSeRecebidas = 1
        ConsultaNFSeEmitidas = 2
        ConsultaCNPJ = 3
    End Enum
    ''' <summary>
    ''' Runs an NFS-e query chosen by city code. For São Paulo, WSServico picks the operation; the
    ''' "GINFES" code always runs ConsultarNfseV3; any other code becomes an error document. The
    ''' endpoints are fixed in the code, not taken from a parameter.
    ''' </summary>
    Public Sub ConsomeWebServicesNFS(ByRef oCertificado As X509Certificate2,
                                        ByVal CodigoCidade As String,
                                        ByVal WSServico As WSServicoNFS,
                                        ByVal ArquivoDadosXML As String,
                                        ByVal ArquivoRespostaXML As String
                                        )
        Dim Resultado As Object = ""
        'Carrega o arquivo XML com os dados do documento a ser enviado para a SEFAZ
        Dim oDoc As New XmlDocument

        Try
            oDoc = New XmlDocument()
            oDoc.XmlResolver = Nothing
            oDoc.Load(ArquivoDadosXML)
            ' The services take the request as a string, so the loaded document is serialised
            ' again through InnerXml.
            Dim XML As String = oDoc.InnerXml

            If CodigoCidade = "3550308" Then 'São Paulo


                ' Chamar WebService https://nfe.prefeitura.sp.gov.br/ws/lotenfe.asmx
                Dim oWS As New NFSE_SaoPaulo.LoteNFe
                oWS.Url = "https://nfe.prefeitura.sp.gov.br/ws/lotenfe.asmx"
                oWS.ClientCertificates.Add(oCertificado)

                ' Resultado must hold well-formed XML by the time the Finally block parses it. A
                ' WSServico outside these three values leaves it as an empty string.
                If WSServico = WSServicoNFS.ConsultaNFSeEmitidas Then
                    Resultado = oWS.ConsultaNFeEmitidas(1, XML)
                ElseIf WSServico = WSServicoNFS.ConsultaNFSeRecebidas Then
                    Resultado = oWS.ConsultaNFeRecebidas(1, XML)
                ElseIf WSServico = WSServicoNFS.ConsultaCNPJ Then
                    Resultado = oWS.ConsultaCNPJ(1, XML)
                End If


            ElseIf CodigoCidade = "GINFES" Then 'GINFES

                ' Fixed header with header version 2 and data version 3. It is sent as a separate
                ' argument next to the request.
                Dim Cabecalho As String = "<?xml version=""1.0"" encoding=""UTF-8""?>"
                Cabecalho += " <tnsb:cabecalho"
                Cabecalho += " xmlns:tnsa=""http://www.ginfes.com.br/tipos_v03.xsd"""
                Cabecalho += " xmlns:tnsb=""http://www.ginfes.com.br/cabecalho_v03.xsd"""
                Cabecalho += " versao=""2"">"
                Cabecalho += " <versaoDados>3</versaoDados>"
                Cabecalho += " </tnsb:cabecalho>"


                ' Chamar WebService

                Dim oWS As New NFS_GINFES.ServiceGinfesImplService
                oWS.Url = "https://producao.ginfes.com.br/ServiceGinfesImpl"
                oWS.ClientCertificates.Add(oCertificado)
                Resultado = oWS.ConsultarNfseV3(Cabecalho, XML)

            Else
                ' Caught below and written out as the error document.
                Throw New Exception("Cidade não suportada")
            End If

        Catch ex As Exception

            Resultado = "<?xml version=""1.0"" encoding=""UTF-8""?>"
            Resultado &= "<retRFDMonitor xmlns=""http://www.portalfiscal.inf.br/nfe"">"
            Resultado &= "<cStat>-01</cStat>"
            Resultado = Resultado & "<xMotivo>ERRO: " & System.Security.SecurityElement.Escape(Mid(ex.Message, 1, 255)) & "</xMotivo>"
            Resultado &= "</retRFDMonitor>"

        Finally
            'Salva no HD o arquivo a ser devolvido
            Dim RespostaXML As New XmlDocument
            RespostaXML.XmlResolver = Nothing
            ' The service reply is parsed as XML here as well, so a reply that is not well-formed
            ' makes this block throw to the caller.
            RespostaXML.LoadXml(Resultado)
            RespostaXML.Save(ArquivoRespostaXML)
            oDoc = Nothing
            RespostaXML = Nothing
        End Try
    End Sub
    Private Sub MontaProxy()
        Try
            Dim objNetworkCredential As New System.Net.NetworkCredential("user", "pwd", "MyDomain")
            Dim objWebProxy As System.Net.WebProxy
            Dim useDefualtProxy As Boolean = False
            If useDefualtProxy = True Then
                objNetworkCredential = CredentialCache.DefaultCredentials
            End If
            'For circumventing the Authentication Fault 
            objWebProxy = New System.Net.WebProxy("127.0.1.2", 80) 'Establishes the Name and port# where the Proxy server is running.
            '-Name can also be referred by the IP.
            objWebProxy.Credentials = objNetworkCredential
            Dim oServicosCAD As New ConsultaCAD.ServicosCAD
            oServicosCAD.Proxy = objWebProxy

        Catch sEX As SoapException
            ' A SOAP fault leaves as a plain Exception that carries only its message.
            Throw New Exception(sEX.Message)
        End Try
    End Sub

End Class
