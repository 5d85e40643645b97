''' <summary>
''' The events of a CT-e (cancelamento 110111, and the taker's disagreement / manifestation
''' events): consulted at the SEFAZ and kept in table RFDCTEEVE of the inbox (key column
''' ChaveAcessoCTE), or sent through the centralized service RFDWS, which signs them with the
''' inbox's certificate.
''' </summary>
Public Class CTEEVE

    Private ConnectionStringDB As String = ""
    Private NotaFiscalSQL As String = "S"
    Private CaixaEntrada As String = ""

    Public HouveRespostaEventoDeCancelamento As Boolean = False
    Public CodigoResposta As String = ""
    Public MensagemResposta As String = ""
    Public ProtocoloSefaz As String = ""
    Public WServ As New NFE

    Public Sub New(ByVal _ConnectionStringDB As String, ByVal _NotaFiscalSQL As String, ByVal _CaixaEntrada As String)
        ConnectionStringDB = If(_ConnectionStringDB, "")
        NotaFiscalSQL = If(_NotaFiscalSQL, "S")
        CaixaEntrada = If(_CaixaEntrada, "").Trim
    End Sub

    ''' <summary>
    ''' The events of the CT-e key at the SEFAZ (with the certificate, or through RFDWS with the
    ''' public one, "S"), kept in RFDCTEEVE; returns how many came.
    ''' </summary>
    Public Function NovaConsultarEventosXML(ByVal Certificado As Security.Cryptography.X509Certificates.X509Certificate2, ByVal OpcaoCertificadoPublico As String,
                                            ByVal TSPED As String, ByVal ConnectionStringDB2 As String, ByVal IDCentralizador As String,
                                            ByVal CNPJEmitente As String, ByVal Serie As String, ByVal Numero As String, ByVal ChaveAcessoCTE As String,
                                            ByVal DataEmissao As String, ByVal Status As String, ByVal PathNFeWSDL As String, ByVal CertificadoSerial As String,
                                            ByVal PathNFeXML As String) As Integer
        WServ.ChaveAcessoNFE = If(ChaveAcessoCTE, "").Trim
        WServ.CertificadoSerial = If(CertificadoSerial, "")
        If If(OpcaoCertificadoPublico, "").Trim = "S" Or Certificado Is Nothing Then
            WServ.ExecutaWebServicesConsultaCTE(IDCentralizador, CaixaEntrada, WServ.ChaveAcessoNFE, OpcaoCertificadoPublico, PathNFeXML)
        Else
            WServ.CTEExecutaWebServices(PathNFeWSDL, NFE.UrlWSDL.NfeConsulta, PathNFeXML, Certificado)
        End If
        CodigoResposta = WServ.CodigoResposta
        MensagemResposta = WServ.MensagemResposta
        If CodigoResposta = "-01" Then Throw New Exception(MensagemResposta)
        If WServ.TabelaEventos.Rows.Count = 0 Then Return 0
        Using Conexao As New OleDb.OleDbConnection(ConnectionStringDB)
            Conexao.Open()
            Using Comando As OleDb.OleDbCommand = Conexao.CreateCommand()
                GravarEventosGeralCTE(Comando, WServ.TabelaEventos)
            End Using
        End Using
        Return WServ.TabelaEventos.Rows.Count
    End Function

    ''' <summary>Keeps the events in RFDCTEEVE through the caller's command; notes a registered cancellation.</summary>
    Public Sub GravarEventosGeralCTE(ByRef Comando As OleDb.OleDbCommand, ByVal Tabela As DataTable)
        NFEEVE.GravarTabelaEventos(Comando, Tabela, "RFDCTEEVE", "ChaveAcessoCTE", CaixaEntrada, WServ.ChaveAcessoNFE)
        For Each Linha As DataRow In Tabela.Rows
            Dim Resposta As String = Linha("CodigoResposta").ToString.Trim
            If Linha("tpEvento").ToString.Trim = "110111" And (Resposta = "134" Or Resposta = "135" Or Resposta = "136") Then HouveRespostaEventoDeCancelamento = True
        Next
    End Sub

    ''' <summary>
    ''' Sends an event of the CT-e key through RFDWS (method TransmitirEventoCTE): the service
    ''' builds and signs it with the inbox's certificate. The SEFAZ's answer is read into
    ''' CodigoResposta, MensagemResposta and ProtocoloSefaz; a rejection raises an error.
    ''' </summary>
    Public Sub ExecutaWebServicesTransmitirEvento(ByVal nSeqEvento As String, ByVal IDCentralizador As String, ByVal Identificacao As String,
                                                  ByVal ChaveAcessoCTE As String, ByVal Evento As String, ByVal TipoAmbiente As String, ByVal Observacoes As String)
        Dim Entrada As String = "<Evento><chCTe>" & Security.SecurityElement.Escape(If(ChaveAcessoCTE, "").Trim) & "</chCTe><tpEvento>" &
                                Security.SecurityElement.Escape(If(Evento, "").Trim) & "</tpEvento><nSeqEvento>" & CInt(Val(nSeqEvento)) & "</nSeqEvento><tpAmb>" &
                                Security.SecurityElement.Escape(If(TipoAmbiente, "1").Trim) & "</tpAmb><xObs>" & Security.SecurityElement.Escape(If(Observacoes, "").Trim) & "</xObs></Evento>"
        Dim Resposta As String
        Try
            Resposta = NFE.ExecutarRFDWS(IDCentralizador, Identificacao, "TransmitirEventoCTE", Entrada)
        Catch ex As Exception
            Resposta = NFE.RespostaDeErro(ex.Message)
        End Try
        WServ.LerResposta(Resposta)
        Dim Retorno As New Xml.XmlDocument
        Retorno.LoadXml(Resposta)
        Dim InfEvento As Xml.XmlNode = Retorno.SelectSingleNode("//*[local-name()='retEventoCTe']/*[local-name()='infEvento']")
        If InfEvento IsNot Nothing Then
            WServ.CodigoResposta = InfEvento.SelectSingleNode("*[local-name()='cStat']").InnerText.Trim
            WServ.MensagemResposta = InfEvento.SelectSingleNode("*[local-name()='xMotivo']").InnerText.Trim
            Dim Protocolo As Xml.XmlNode = InfEvento.SelectSingleNode("*[local-name()='nProt']")
            WServ.ProtocoloSefaz = If(Protocolo Is Nothing, "", Protocolo.InnerText.Trim)
        End If
        CodigoResposta = WServ.CodigoResposta
        MensagemResposta = WServ.CodigoResposta & "-" & WServ.MensagemResposta
        ProtocoloSefaz = WServ.ProtocoloSefaz
        If CodigoResposta <> "134" And CodigoResposta <> "135" And CodigoResposta <> "136" Then Throw New Exception(MensagemResposta)
    End Sub

End Class
