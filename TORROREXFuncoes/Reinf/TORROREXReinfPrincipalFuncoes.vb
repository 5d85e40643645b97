''' <summary>
''' What every EFD-REINF screen shares: the list of the events kept for a month, the log of the
''' screens' changes (LogREINF), the receipts of sent events and the transmission of an event
''' in a lote to the REINF API (table REINFEnvios keeps every send and its answer).
''' </summary>
Public Class TORROREXReinfPrincipalFuncoes

    Public Ano As String = ""
    Public Mes As String = ""

    Private ReadOnly GCD As String
    Private ReadOnly IDCentralizador As String
    Private ReadOnly CaixaEntrada As String
    Private ReadOnly ConnectionStringMYGASGER As String
    Private ReadOnly ConnectionStringCENTRALIZADOR As String

    Private Const NamespaceLote As String = "http://www.reinf.esocial.gov.br/schemas/envioLoteEventosAssincrono/v1_00_00"
    ''' <summary>The REINF API of the Receita Federal (lotes assíncronos): production, restricted production.</summary>
    Private Const UrlProducao As String = "https://reinf.receita.economia.gov.br/recepcao/lotes"
    Private Const UrlProducaoRestrita As String = "https://pre-reinf.receita.economia.gov.br/recepcao/lotes"

    Public Sub New(ByVal GCD As String, ByVal IDCentralizador As String, ByVal CaixaEntrada As String, ByVal ConnectionStringMYGASGER As String, ByVal ConnectionStringCENTRALIZADOR As String)
        Me.GCD = GCD
        Me.IDCentralizador = IDCentralizador
        Me.CaixaEntrada = CaixaEntrada
        Me.ConnectionStringMYGASGER = ConnectionStringMYGASGER
        Me.ConnectionStringCENTRALIZADOR = ConnectionStringCENTRALIZADOR
    End Sub

    ''' <summary>
    ''' Lists in Grid the events of one kind ("R-1070") kept for the month (Ano, Mes as the
    ''' screens give them), with the last send of each; Filtro, when given, is added to the
    ''' condition.
    ''' </summary>
    Public Sub PreencheGridRegistrosGravados(ByVal Evento As String, ByVal Grid As DataGridView, ByVal Ano As String, ByVal Mes As String, ByVal Filtro As String)
        Dim Tabela As String = Evento.Replace("-", "").Trim & "REINF"
        Dim SQL As String = "SELECT T.*, " &
                            "(SELECT TOP 1 E.Protocolo FROM REINFEnvios E WHERE E.ID = T.ID ORDER BY E.DataHora DESC) AS Protocolo, " &
                            "(SELECT TOP 1 E.nrRecibo FROM REINFEnvios E WHERE E.ID = T.ID ORDER BY E.DataHora DESC) AS ReciboEnvio, " &
                            "(SELECT TOP 1 E.Status FROM REINFEnvios E WHERE E.ID = T.ID ORDER BY E.DataHora DESC) AS StatusEnvio " &
                            "FROM " & Tabela & " T WHERE T.CaixaEntrada = ? AND T.Ano = ? AND T.Mes = ?"
        If Filtro IsNot Nothing AndAlso Filtro.Trim <> "" Then SQL &= " AND " & Filtro
        SQL &= " ORDER BY T.ID"
        Grid.DataSource = ReinfComum.Consultar(ConnectionStringMYGASGER, SQL, CaixaEntrada, CInt(Ano).ToString, CInt(Mes).ToString)
    End Sub

    ''' <summary>
    ''' Counts the events of table Tabela ("R2010REINF") of the month (Ano, Mes of this object):
    ''' QtdEnviados those sent with a receipt, QtdGravados all kept; Lote is the number of lotes
    ''' sent for them. False when the lookup fails.
    ''' </summary>
    Public Function BuscaEventosEnviadosSerie2000(ByVal Tabela As String, ByRef QtdEnviados As Integer, ByRef QtdGravados As Integer, ByRef Lote As Integer) As Boolean
        Try
            Dim Contagem As DataTable = ReinfComum.Consultar(ConnectionStringMYGASGER,
                "SELECT COUNT(*) AS Gravados, " &
                "SUM(CASE WHEN EXISTS (SELECT 1 FROM REINFEnvios E WHERE E.ID = T.ID AND E.nrRecibo <> '') THEN 1 ELSE 0 END) AS Enviados, " &
                "(SELECT COUNT(DISTINCT E.Protocolo) FROM REINFEnvios E WHERE E.ID IN (SELECT X.ID FROM " & Tabela & " X WHERE X.CaixaEntrada = ? AND X.Ano = ? AND X.Mes = ?)) AS Lotes " &
                "FROM " & Tabela & " T WHERE T.CaixaEntrada = ? AND T.Ano = ? AND T.Mes = ?",
                CaixaEntrada, CInt(Ano).ToString, CInt(Mes).ToString, CaixaEntrada, CInt(Ano).ToString, CInt(Mes).ToString)
            Dim Linha As DataRow = Contagem.Rows(0)
            QtdGravados = CInt(If(IsDBNull(Linha("Gravados")), 0, Linha("Gravados")))
            QtdEnviados = CInt(If(IsDBNull(Linha("Enviados")), 0, Linha("Enviados")))
            Lote = CInt(If(IsDBNull(Linha("Lotes")), 0, Linha("Lotes")))
            Return True
        Catch ex As Exception
            QtdEnviados = 0
            QtdGravados = 0
            Lote = 0
            Return False
        End Try
    End Function

    ''' <summary>The receipt of the last accepted send of event ID, for a rectifying event ("" when none).</summary>
    Public Sub BuscaNroReciboRetif(ByRef Recibo As String, ByVal ID As String, ByVal Ano As Integer, ByVal Mes As Integer)
        Dim Envios As DataTable = ReinfComum.Consultar(ConnectionStringMYGASGER,
            "SELECT TOP 1 nrRecibo FROM REINFEnvios WHERE CaixaEntrada = ? AND ID = ? AND Ano = ? AND Mes = ? AND nrRecibo <> '' ORDER BY DataHora DESC",
            CaixaEntrada, ID.Trim, Ano.ToString, Mes.ToString)
        If Envios.Rows.Count = 0 Then
            Recibo = ""
        Else
            Recibo = ReinfComum.Campo(Envios.Rows(0), "nrRecibo")
        End If
    End Sub

    ''' <summary>Keeps one change made by a REINF screen: the SQL it ran, who, where and what (Acao I/A/E).</summary>
    Public Sub GravaLogREINF(ByVal SQL As String, ByVal Origem As String, ByVal Usuario As String, ByVal Evento As String, ByVal Descricao As String, ByVal ID As String, ByVal Acao As String)
        ReinfComum.Executar(ConnectionStringMYGASGER,
            "INSERT INTO LogREINF (CaixaEntrada, ID, Evento, Acao, Origem, Descricao, SQL, Usuario, DataHora) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?)",
            CaixaEntrada, ID, Evento, Acao, Origem, Descricao, SQL, Usuario, Now)
    End Sub

    ''' <summary>
    ''' Signs the event XML with the company's certificate, sends it in a lote to the REINF API
    ''' and keeps the send in REINFEnvios; the lote and the answer are written under
    ''' PathXML\REINF. True when the lote was accepted.
    ''' </summary>
    Public Function TransmitirEnvioLoteAPIReinf(ByVal PathXML As String, ByVal ID As String, ByVal Evento As String, ByVal XMLEvt As String,
                                                ByVal Ano As String, ByVal Mes As String, ByVal Usuario As String) As Boolean
        If XMLEvt Is Nothing OrElse XMLEvt.Trim = "" Then Throw New Exception("O XML do evento " & Evento & " (" & ID & ") não foi gerado.")

        Dim Assinador As New NFEAssinaturaDigitalXML("", NFEAssinaturaDigitalXML.CertificadoCriterio.CriterioB, True, CertificadoDoServidor())

        Dim EventoXML As XDocument = XDocument.Parse(XMLEvt)
        Dim TagEvento As String = EventoXML.Root.Elements.First.Name.LocalName
        Dim Assinado As String = Assinador.AssinarXML(XMLEvt, TagEvento, True)

        Dim Lote As String = MontaLote(ID, Assinado)
        GravarArquivo(PathXML, Evento & "-" & ID.Trim & "-lote.xml", Lote)

        Dim Url As String = If(TORROREXFuncoes.Diversos.Reinv_var_tpAmb = "1", UrlProducao, UrlProducaoRestrita)
        Dim Resposta As String = Enviar(Url, Lote, Assinador.oCertificado)
        GravarArquivo(PathXML, Evento & "-" & ID.Trim & "-retorno.xml", Resposta)

        Dim Retorno As RetornoLote = LerRetorno(Resposta)

        ReinfComum.Executar(ConnectionStringMYGASGER,
            "INSERT INTO REINFEnvios (CaixaEntrada, ID, Evento, Ano, Mes, Protocolo, nrRecibo, Status, Mensagem, XMLRetorno, Usuario, DataHora) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)",
            CaixaEntrada, ID.Trim, Evento, Ano, Mes, Retorno.Protocolo, Retorno.Recibo, Retorno.Codigo, Retorno.Mensagem, Resposta, Usuario, Now)

        If Not Retorno.Aceito Then Throw New Exception("Lote do evento " & Evento & " recusado: " & Retorno.Codigo & " - " & Retorno.Mensagem)
        Return True
    End Function

    ''' <summary>
    ''' The certificate kept on the server when GCD is "S" (the same lookup the other
    ''' transmissions use); Nothing lets the signer ask for a local one.
    ''' </summary>
    Private Function CertificadoDoServidor() As Security.Cryptography.X509Certificates.X509Certificate2
        If GCD Is Nothing OrElse GCD.Trim <> "S" Then Return Nothing
        Dim Certificado As Security.Cryptography.X509Certificates.X509Certificate2 = Nothing
        Dim Funcoes As Object = New TORROREXMonitorFuncoes
        Funcoes.RecuperaCertificadoProprioNoServidor(GCD, Certificado, IDCentralizador, Mid(CaixaEntrada, 1, 8), "", ConnectionStringMYGASGER, CaixaEntrada)
        Return Certificado
    End Function

    ''' <summary>The lote of the REINF API holding one signed event.</summary>
    Friend Function MontaLote(ByVal ID As String, ByVal EventoAssinado As String) As String
        Dim ns As XNamespace = NamespaceLote
        Dim Evento As XElement = XElement.Parse(EventoAssinado)
        Dim Lote As New XElement(ns + "Reinf",
                                 New XElement(ns + "envioLoteEventos",
                                              New XElement(ns + "ideContribuinte",
                                                           New XElement(ns + "tpInsc", "1"),
                                                           New XElement(ns + "nrInsc", ReinfComum.NrInscContribuinte("1", CaixaEntrada))),
                                              New XElement(ns + "eventos",
                                                           New XElement(ns + "evento", New XAttribute("Id", ReinfComum.IdEvento(ID)), Evento))))
        Return Lote.ToString(SaveOptions.DisableFormatting)
    End Function

    Private Function Enviar(ByVal Url As String, ByVal Lote As String, ByVal Certificado As Security.Cryptography.X509Certificates.X509Certificate2) As String
        Net.ServicePointManager.SecurityProtocol = Net.SecurityProtocolType.Tls12
        Dim Pedido As Net.HttpWebRequest = CType(Net.WebRequest.Create(Url), Net.HttpWebRequest)
        Pedido.Method = "POST"
        Pedido.ContentType = "application/xml"
        Pedido.ClientCertificates.Add(Certificado)
        Dim Corpo As Byte() = Text.Encoding.UTF8.GetBytes(Lote)
        Pedido.ContentLength = Corpo.Length
        Using Fluxo As IO.Stream = Pedido.GetRequestStream
            Fluxo.Write(Corpo, 0, Corpo.Length)
        End Using
        Try
            Using Resposta As Net.WebResponse = Pedido.GetResponse, Leitor As New IO.StreamReader(Resposta.GetResponseStream, Text.Encoding.UTF8)
                Return Leitor.ReadToEnd
            End Using
        Catch ex As Net.WebException When ex.Response IsNot Nothing
            Using Leitor As New IO.StreamReader(ex.Response.GetResponseStream, Text.Encoding.UTF8)
                Return Leitor.ReadToEnd
            End Using
        End Try
    End Function

    Friend Structure RetornoLote
        Public Codigo As String
        Public Mensagem As String
        Public Protocolo As String
        Public Recibo As String
        Public Aceito As Boolean
    End Structure

    ''' <summary>
    ''' Reads the answer of the REINF API: cdResposta 1 (lote received, in process) or 2
    ''' (processed) is accepted; protocoloEnvio and nrRecibo when given.
    ''' </summary>
    Friend Function LerRetorno(ByVal Resposta As String) As RetornoLote
        Dim Retorno As New RetornoLote With {.Codigo = "", .Mensagem = "", .Protocolo = "", .Recibo = ""}
        Dim Documento As XDocument
        Try
            Documento = XDocument.Parse(Resposta)
        Catch ex As Exception
            Retorno.Mensagem = Resposta
            Return Retorno
        End Try
        Dim Valor = Function(Nome As String) As String
                        Dim e As XElement = Documento.Descendants.FirstOrDefault(Function(x) x.Name.LocalName = Nome)
                        Return If(e Is Nothing, "", e.Value.Trim)
                    End Function
        Retorno.Codigo = Valor("cdResposta")
        Retorno.Mensagem = Valor("descResposta")
        Dim Ocorrencias As String = String.Join("; ", Documento.Descendants.Where(Function(x) x.Name.LocalName = "dscResp").Select(Function(x) x.Value.Trim))
        If Ocorrencias <> "" Then Retorno.Mensagem = (Retorno.Mensagem & " " & Ocorrencias).Trim
        Retorno.Protocolo = Valor("protocoloEnvio")
        Retorno.Recibo = Valor("nrRecibo")
        Retorno.Aceito = (Retorno.Codigo = "1" OrElse Retorno.Codigo = "2")
        Return Retorno
    End Function

    Private Sub GravarArquivo(ByVal PathXML As String, ByVal Nome As String, ByVal Conteudo As String)
        If PathXML Is Nothing OrElse PathXML.Trim = "" Then Exit Sub
        Dim Pasta As String = IO.Path.Combine(PathXML, "REINF")
        IO.Directory.CreateDirectory(Pasta)
        IO.File.WriteAllText(IO.Path.Combine(Pasta, Nome), Conteudo, New Text.UTF8Encoding(False))
    End Sub

End Class
