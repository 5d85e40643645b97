''' <summary>
''' The events of an NF-e (cancelamento 110111, carta de correção 110110, insucesso na
''' entrega 110192 and its cancellation 110193, and the recipient's manifestation 210200
''' confirmação, 210210 ciência, 210220 desconhecimento, 210240 operação não realizada):
''' the event XML is built (layout 1.00 of the SEFAZ: envEvento/evento/infEvento, Id = "ID" +
''' tpEvento + chave + nSeqEvento in two digits), signed with the certificate and sent to the
''' reception service of events (RecepcaoEvento) through WServ; the events that come back, or
''' that a consultation of the key brings, are kept in table RFDNFEEVE of the inbox.
''' </summary>
Public Class NFEEVE

    Public Const VersaoEvento As String = "1.00"
    Public Const NamespaceRecepcaoEvento As String = "http://www.portalfiscal.inf.br/nfe/wsdl/NFeRecepcaoEvento4"

    Private ConnectionStringDB2 As String = ""
    Private ConnectionStringDB As String = ""
    Private NotaFiscalSQL As String = "S"
    Private CaixaEntrada As String = ""

    Public ChaveAcessoNFE As String = ""
    Public tpEvento As String = ""
    ''' <summary>The web service call of the last transmission or consultation, and its events.</summary>
    Public WServ As New NFE

    Public HouveRespostaEventoDeCancelamento As Boolean = False
    Public HouveRespostaEventoDeManifestacaoConfirmacao As Boolean = False
    Public HouveRespostaEventoDeManifestacaoCiencia As Boolean = False
    Public HouveRespostaEventoDeManifestacaoDesconhecimento As Boolean = False
    Public HouveRespostaEventoDeManifestacaoNaoRealizada As Boolean = False
    Public DataHoraEnvioEventoDeCancelamento As String = ""
    Public DataHoraEnvioEventoDeManifestacaoConfirmacao As String = ""
    Public DataHoraEnvioEventoDeManifestacaoCiencia As String = ""
    Public DataHoraEnvioEventoDeManifestacaoDesconhecimento As String = ""
    Public DataHoraEnvioEventoDeManifestacaoNaoRealizada As String = ""

    Public Sub New(ByVal _ConnectionStringDB2 As String, ByVal _ConnectionStringDB As String, ByVal _NotaFiscalSQL As String, ByVal _CaixaEntrada As String)
        ConnectionStringDB2 = If(_ConnectionStringDB2, "")
        ConnectionStringDB = If(_ConnectionStringDB, "")
        NotaFiscalSQL = If(_NotaFiscalSQL, "S")
        CaixaEntrada = If(_CaixaEntrada, "").Trim
    End Sub

#Region "Event layout"
    ''' <summary>The description of an event type in the layout (without accents, as the SEFAZ schema asks).</summary>
    Public Shared Function DescricaoEvento(ByVal Tipo As String) As String
        Select Case If(Tipo, "").Trim
            Case "110110" : Return "Carta de Correcao"
            Case "110111" : Return "Cancelamento"
            Case "110192" : Return "Insucesso na Entrega da NF-e"
            Case "110193" : Return "Cancelamento Insucesso na Entrega da NF-e"
            Case "210200" : Return "Confirmacao da Operacao"
            Case "210210" : Return "Ciencia da Operacao"
            Case "210220" : Return "Desconhecimento da Operacao"
            Case "210240" : Return "Operacao nao Realizada"
            Case Else : Return ""
        End Select
    End Function

    ''' <summary>The Id of infEvento: "ID" + tpEvento + key + nSeqEvento with two digits.</summary>
    Public Shared Function IdEvento(ByVal Tipo As String, ByVal Chave As String, ByVal Sequencia As String) As String
        Return "ID" & Tipo.Trim & Chave.Trim & Format(CInt(Val(Sequencia)), "00")
    End Function

    ''' <summary>
    ''' The organ that receives the event: 91 (Ambiente Nacional) for the recipient's
    ''' manifestation and the delivery events; the UF of the key (its first two digits) otherwise.
    ''' </summary>
    Public Shared Function OrgaoDoEvento(ByVal Tipo As String, ByVal Chave As String) As String
        Select Case If(Tipo, "").Trim
            Case "210200", "210210", "210220", "210240", "110192", "110193" : Return "91"
            Case Else : Return Left(If(Chave, "").Trim, 2)
        End Select
    End Function

    Private Shared Function X(ByVal Valor As String) As String
        Return Security.SecurityElement.Escape(If(Valor, "").Trim)
    End Function

    ''' <summary>
    ''' envEvento of one event, not signed. Texto is xJust (cancellation, operation not done) or
    ''' xCorrecao (correction letter); Protocolo is the nProt of the NF-e (cancellation) or of
    ''' the event cancelled (110193). The delivery event carries the attempt (date, number,
    ''' motive and its justification, motive 4), and the hash of the attempt (SHA-1 in Base64 of
    ''' the key, no picture being sent).
    ''' </summary>
    Public Shared Function MontarEnvEvento(ByVal IdLote As String, ByVal Orgao As String, ByVal Ambiente As String, ByVal CNPJCPFAutor As String,
                                           ByVal Chave As String, ByVal DataHoraEvento As Date, ByVal Tipo As String, ByVal Sequencia As String,
                                           ByVal Descricao As String, ByVal Texto As String, ByVal Protocolo As String,
                                           Optional ByVal dhTentativaEntrega As String = "", Optional ByVal nTentativa As String = "",
                                           Optional ByVal tpMotivo As String = "", Optional ByVal xJustMotivo As String = "") As String
        Dim Autor As String = New String(If(CNPJCPFAutor, "").Where(AddressOf Char.IsDigit).ToArray)
        Dim dh As String = DataHoraEvento.ToString("yyyy-MM-dd'T'HH:mm:ss", Globalization.CultureInfo.InvariantCulture) & "-03:00"
        Dim Det As New System.Text.StringBuilder
        Det.Append("<detEvento versao=""" & VersaoEvento & """><descEvento>" & X(If(String.IsNullOrEmpty(Descricao), DescricaoEvento(Tipo), Descricao)) & "</descEvento>")
        Select Case Tipo.Trim
            Case "110110"
                Det.Append("<xCorrecao>" & X(Texto) & "</xCorrecao>")
                Det.Append("<xCondUso>A Carta de Correcao e disciplinada pelo paragrafo 1o-A do art. 7o do Convenio S/N, de 15 de dezembro de 1970 e pode ser utilizada para regularizacao de erro ocorrido na emissao de documento fiscal, desde que o erro nao esteja relacionado com: I - as variaveis que determinam o valor do imposto tais como: base de calculo, aliquota, diferenca de preco, quantidade, valor da operacao ou da prestacao; II - a correcao de dados cadastrais que implique mudanca do remetente ou do destinatario; III - a data de emissao ou de saida.</xCondUso>")
            Case "110111"
                Det.Append("<nProt>" & X(Protocolo) & "</nProt><xJust>" & X(Texto) & "</xJust>")
            Case "210240"
                Det.Append("<xJust>" & X(Texto) & "</xJust>")
            Case "110192"
                Dim Tentativa As Date = If(IsDate(dhTentativaEntrega), CDate(dhTentativaEntrega), DataHoraEvento)
                Det.Append("<cOrgaoAutor>" & Left(Chave.Trim, 2) & "</cOrgaoAutor><verAplic>TORROREX</verAplic>")
                Det.Append("<dhTentativaEntrega>" & Tentativa.ToString("yyyy-MM-dd'T'HH:mm:ss", Globalization.CultureInfo.InvariantCulture) & "-03:00</dhTentativaEntrega>")
                If If(nTentativa, "").Trim <> "" Then Det.Append("<nTentativa>" & X(nTentativa) & "</nTentativa>")
                Det.Append("<tpMotivo>" & X(tpMotivo) & "</tpMotivo>")
                If If(tpMotivo, "").Trim = "4" Then Det.Append("<xJustMotivo>" & X(xJustMotivo) & "</xJustMotivo>")
                Using Hash As Security.Cryptography.SHA1 = Security.Cryptography.SHA1.Create()
                    Det.Append("<hashTentativaEntrega>" & Convert.ToBase64String(Hash.ComputeHash(System.Text.Encoding.UTF8.GetBytes(Chave.Trim))) & "</hashTentativaEntrega>")
                End Using
                Det.Append("<dhHashTentativaEntrega>" & dh & "</dhHashTentativaEntrega>")
            Case "110193"
                Det.Append("<cOrgaoAutor>" & Left(Chave.Trim, 2) & "</cOrgaoAutor><verAplic>TORROREX</verAplic><nProtEvento>" & X(Protocolo) & "</nProtEvento>")
        End Select
        Det.Append("</detEvento>")

        Return "<envEvento xmlns=""" & NFE.NamespaceNFe & """ versao=""" & VersaoEvento & """><idLote>" & X(IdLote) & "</idLote>" &
               "<evento versao=""" & VersaoEvento & """><infEvento Id=""" & IdEvento(Tipo, Chave, Sequencia) & """>" &
               "<cOrgao>" & Orgao & "</cOrgao><tpAmb>" & X(Ambiente) & "</tpAmb>" &
               If(Autor.Length = 11, "<CPF>" & Autor & "</CPF>", "<CNPJ>" & Autor & "</CNPJ>") &
               "<chNFe>" & Chave.Trim & "</chNFe><dhEvento>" & dh & "</dhEvento><tpEvento>" & Tipo.Trim & "</tpEvento>" &
               "<nSeqEvento>" & CInt(Val(Sequencia)) & "</nSeqEvento><verEvento>" & VersaoEvento & "</verEvento>" &
               Det.ToString & "</infEvento></evento></envEvento>"
    End Function

    ''' <summary>procEventoNFe of a signed event and the retEvento that answered it.</summary>
    Public Shared Function MontarProcEvento(ByVal EnvEventoAssinado As String, ByVal RetEnvEvento As String) As String
        Dim Pedido As New Xml.XmlDocument
        Pedido.PreserveWhitespace = True
        Pedido.LoadXml(EnvEventoAssinado)
        Dim Evento As Xml.XmlNode = Pedido.SelectSingleNode("//*[local-name()='evento']")
        Dim Resposta As New Xml.XmlDocument
        Resposta.LoadXml(RetEnvEvento)
        Dim Retorno As Xml.XmlNode = Resposta.SelectSingleNode("//*[local-name()='retEvento']")
        Return "<procEventoNFe xmlns=""" & NFE.NamespaceNFe & """ versao=""" & VersaoEvento & """>" & Evento.OuterXml &
               If(Retorno Is Nothing, "", Retorno.OuterXml) & "</procEventoNFe>"
    End Function
#End Region

#Region "Transmission"
    ''' <summary>
    ''' The web service of the recipient's manifestation, version 1.00 of the events: version of
    ''' the event, version of the data, the address of the Ambiente Nacional (TORROREX.INI,
    ''' URLWEBSERVICES/NFE_RecepcaoEvento_AN_1) and the namespace of its WSDL.
    ''' </summary>
    Public Sub DefineParametrosVersaoWebServiceManifestacao(ByRef VersaoEventoManifestacao As String, ByRef VersaoServico As String,
                                                            ByRef URLServico As String, ByRef NamespaceServico As String)
        VersaoEventoManifestacao = VersaoEvento
        VersaoServico = VersaoEvento
        URLServico = NFE.EnderecoServico("NFE", NFE.UrlWSDL.RecepcaoEvento.ToString, "AN", "1")
        NamespaceServico = NamespaceRecepcaoEvento
    End Sub

    ''' <summary>
    ''' Builds, signs, saves and sends one event of the key, and keeps it in RFDNFEEVE when the
    ''' SEFAZ registers it (135, 136). The answer stays in WServ and in XMLRetorno; an answer
    ''' other than 135, 136 or 573 (duplicate event, already registered) raises an error with
    ''' the SEFAZ's code and reason. The address is URLServico, or the one of the UF of the key
    ''' for the events that go to it (cancellation, correction letter).
    ''' </summary>
    Public Sub TransmitirEvento(ByVal _CaixaEntrada As String, ByVal CNPJCPFAutor As String, ByVal VersaoEventoInformada As String, ByVal UF As String,
                                ByVal NumeroNFe As String, ByVal Chave As String, ByVal IdLote As String, ByVal DataHoraEvento As String,
                                ByVal TipoAutor As String, ByVal ProtocoloSefaz As String, ByVal _tpEvento As String, ByVal nSeqEvento As String,
                                ByVal descEvento As String, ByVal TextoEvento As String, ByVal PathNFeWSDL As String, ByVal PathNFeXML As String,
                                ByVal URLServico As String, ByVal VersaoServico As String, ByVal NamespaceServico As String,
                                ByVal Reservado1 As String, ByVal Reservado2 As String, ByVal Reservado3 As String, ByVal Reservado4 As String,
                                ByVal Reservado5 As String, ByVal Reservado6 As String, ByVal Reservado7 As String, ByVal CertificadoSerial As String,
                                ByVal Certificado As Security.Cryptography.X509Certificates.X509Certificate2, ByVal UsuarioLogin As String,
                                ByVal Origem As String, ByVal Mensagem As String, ByRef XMLRetorno As String, ByVal Aplicativo As String,
                                ByVal dhTentativaEntrega As String, ByVal nTentativa As String, ByVal tpMotivo As String, ByVal xJustMotivo As String)
        tpEvento = If(_tpEvento, "").Trim
        ChaveAcessoNFE = If(Chave, "").Trim
        If Certificado Is Nothing OrElse Certificado.Handle = IntPtr.Zero Then
            Certificado = New NFEAssinaturaDigitalXML(CertificadoSerial, NFEAssinaturaDigitalXML.CertificadoCriterio.CriterioA, False, Nothing).oCertificado
        End If
        Dim Autor As String = If(CNPJCPFAutor, "").Trim
        If Autor = "" Then
            Dim Titular As String = ""
            TORROREXMonitorFuncoes.RecuperaCNPJeNomeCertificadoDigital(Certificado, Autor, Titular)
        End If
        Dim Lote As String = If(Val(IdLote) = 0, Now.ToString("yyMMddHHmmssfff"), CStr(CLng(Val(IdLote))))
        Dim Quando As Date = If(IsDate(DataHoraEvento), CDate(DataHoraEvento), Now)

        Dim Pedido As String = MontarEnvEvento(Lote, OrgaoDoEvento(tpEvento, ChaveAcessoNFE), WServ.Ambiente, Autor, ChaveAcessoNFE, Quando, tpEvento, nSeqEvento,
                                               descEvento, TextoEvento, ProtocoloSefaz, dhTentativaEntrega, nTentativa, tpMotivo, xJustMotivo)
        Pedido = New NFEAssinaturaDigitalXML("", NFEAssinaturaDigitalXML.CertificadoCriterio.CriterioA, False, Certificado).AssinarXML(Pedido, "infEvento")

        Dim Pasta As String = If(If(PathNFeXML, "").Trim = "", IO.Path.GetTempPath, PathNFeXML.Trim)
        Dim Nome As String = ChaveAcessoNFE & "_" & tpEvento & "_" & Format(CInt(Val(nSeqEvento)), "00")
        WServ.NomeDadosXML = IO.Path.Combine(Pasta, Nome & "-ped-eve.xml")
        WServ.NomeRespostaXML = IO.Path.Combine(Pasta, Nome & "-ret-eve.xml")
        IO.File.WriteAllText(WServ.NomeDadosXML, Pedido, System.Text.Encoding.UTF8)

        Dim Endereco As String = If(URLServico, "").Trim
        If OrgaoDoEvento(tpEvento, ChaveAcessoNFE) <> "91" Then
            Dim DaUF As String = NFE.EnderecoServico("NFE", NFE.UrlWSDL.RecepcaoEvento.ToString, Left(ChaveAcessoNFE, 2), WServ.Ambiente)
            If DaUF <> "" Then Endereco = DaUF
        End If
        If Endereco = "" Then Throw New Exception("Endereço do Web Service de Eventos Não Configurado.")
        WServ.EnderecoURL = Endereco
        Dim Ns As String = If(If(NamespaceServico, "").Trim.StartsWith("http"), NamespaceServico.Trim, NamespaceRecepcaoEvento)
        Dim Resposta As String
        Try
            Resposta = NFE.EnviarSOAP(Endereco, Ns, Pedido, Certificado)
        Catch ex As Exception
            Resposta = NFE.RespostaDeErro(ex.Message)
        End Try
        IO.File.WriteAllText(WServ.NomeRespostaXML, Resposta, System.Text.Encoding.UTF8)
        XMLRetorno = Resposta
        WServ.LerResposta(Resposta)

        Select Case WServ.CodigoResposta
            Case "135", "136"
                Dim Proc As New Xml.XmlDocument
                Proc.LoadXml(MontarProcEvento(Pedido, Resposta))
                WServ.TabelaEventos.Rows.Clear()
                WServ.AdicionaEvento(Proc.DocumentElement)
                GravarEventos(ConnectionStringDB, WServ.TabelaEventos)
            Case "573"
            Case Else
                Throw New Exception(WServ.CodigoResposta & "-" & WServ.MensagemResposta)
        End Select
    End Sub

    ''' <summary>
    ''' How many events of tpEvento (of ChaveAcessoNFE, when set) of the inbox have that answer
    ''' code (135 registered, 573 duplicate), as text; the next nSeqEvento is the sum plus one.
    ''' </summary>
    Public Function VerificaQtdeEventosNoStatus(ByVal CodigoResposta As String) As String
        Dim SQL As String = "SELECT COUNT(*) FROM RFDNFEEVE WITH (NOLOCK) WHERE CaixaEntrada = ? AND tpEvento = ? AND CodigoResposta = ?"
        Dim Valores As New List(Of Object) From {CaixaEntrada, tpEvento.Trim, If(CodigoResposta, "").Trim}
        If ChaveAcessoNFE.Trim <> "" Then
            SQL &= " AND ChaveAcessoNFE = ?"
            Valores.Add(ChaveAcessoNFE.Trim)
        End If
        Dim Dados As DataTable = AcessoBanco.Consultar(ConnectionStringDB, SQL, Valores.ToArray)
        Return Dados.Rows(0)(0).ToString
    End Function
#End Region

#Region "Consultation and recording"
    ''' <summary>
    ''' The events of the key at the SEFAZ, kept in RFDNFEEVE; returns how many came. With no
    ''' certificate and OpcaoCertificadoPublico "N", nothing is asked: the events already in
    ''' WServ.TabelaEventos (e.g. read from an event XML) are kept. With the public certificate
    ''' ("S") the query goes through the centralized service RFDWS; otherwise straight to the
    ''' SEFAZ with the certificate.
    ''' </summary>
    Public Function NovaConsultarEventosXML(ByVal Certificado As Security.Cryptography.X509Certificates.X509Certificate2, ByVal OpcaoCertificadoPublico As String,
                                            ByVal CNPJCPFEmitente As String, ByVal Serie As String, ByVal Numero As String, ByVal Chave As String,
                                            ByVal Status As String, ByVal PathNFeWSDL As String, ByVal CertificadoSerial As String, ByVal PathNFeXML As String,
                                            ByVal _ConnectionStringDB2 As String, ByVal IDCentralizador As String, ByVal TSPED As String) As Integer
        ChaveAcessoNFE = If(Chave, "").Trim
        If Certificado Is Nothing And If(OpcaoCertificadoPublico, "N").Trim = "N" Then
            ' nothing to ask: the events are the ones in WServ.TabelaEventos
        Else
            Dim Sinalizou As Boolean = WServ.HouveRespostaEventoDeCancelamento
            WServ.ChaveAcessoNFE = ChaveAcessoNFE
            WServ.CertificadoSerial = If(CertificadoSerial, "")
            If If(OpcaoCertificadoPublico, "").Trim = "S" Or Certificado Is Nothing Then
                WServ.ExecutaWebServicesConsultaNFE(IDCentralizador, CaixaEntrada, ChaveAcessoNFE, OpcaoCertificadoPublico, PathNFeXML)
            Else
                WServ.NFEExecutaWebServices(_ConnectionStringDB2, NFE.UrlWSDL.NfeConsulta, PathNFeXML, Certificado)
            End If
            If WServ.CodigoResposta = "-01" Then Throw New Exception(WServ.MensagemResposta)
            WServ.HouveRespostaEventoDeCancelamento = WServ.HouveRespostaEventoDeCancelamento Or Sinalizou
        End If
        If WServ.TabelaEventos.Rows.Count = 0 Then Return 0
        GravarEventos(ConnectionStringDB, WServ.TabelaEventos)
        Return WServ.TabelaEventos.Rows.Count
    End Function

    ''' <summary>Marks the key of the inbox as searched for events now (RFDNFE.DataHoraPesquisaEvento).</summary>
    Public Sub RegistraPesquisaEvento(ByVal CNPJCPFEmitente As String, ByVal Serie As String, ByVal Numero As String, ByVal Chave As String)
        AcessoBanco.Executar(ConnectionStringDB,
            "UPDATE RFDNFE SET DataHoraPesquisaEvento = GETDATE() WHERE CaixaEntrada = ? AND CNPJCPFEmitente = ? AND Serie = ? AND Numero = ? AND ChaveAcessoNFE = ?",
            CaixaEntrada, If(CNPJCPFEmitente, "").Trim, If(Serie, "").Trim, If(Numero, "").Trim, If(Chave, "").Trim)
    End Sub

    Private Sub GravarEventos(ByVal ConnectionString As String, ByVal Tabela As DataTable)
        Using Conexao As New OleDb.OleDbConnection(ConnectionString)
            Conexao.Open()
            Using Comando As OleDb.OleDbCommand = Conexao.CreateCommand()
                GravarEventosGeralNFE(Comando, Tabela)
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Keeps the events of the table in RFDNFEEVE through the caller's command (inside its
    ''' transaction), one row per key, type and sequence, and notes which registered events
    ''' (answer 135, 136 or 155) came: the cancellation and the four manifestations, with the
    ''' date and time they were sent.
    ''' </summary>
    Public Sub GravarEventosGeralNFE(ByRef Comando As OleDb.OleDbCommand, ByVal Tabela As DataTable)
        GravarTabelaEventos(Comando, Tabela, "RFDNFEEVE", "ChaveAcessoNFE", CaixaEntrada, ChaveAcessoNFE)
        For Each Linha As DataRow In Tabela.Rows
            NotaEvento(Linha)
        Next
    End Sub

    ''' <summary>Sets the flag and time of a registered event of the row.</summary>
    Friend Sub NotaEvento(ByVal Linha As DataRow)
        Dim Resposta As String = Linha("CodigoResposta").ToString.Trim
        If Resposta <> "135" And Resposta <> "136" And Resposta <> "155" Then Exit Sub
        Dim Envio As String = Linha("DataHoraEnvio").ToString.Trim
        Select Case Linha("tpEvento").ToString.Trim
            Case "110111" : HouveRespostaEventoDeCancelamento = True : DataHoraEnvioEventoDeCancelamento = Envio
            Case "210200" : HouveRespostaEventoDeManifestacaoConfirmacao = True : DataHoraEnvioEventoDeManifestacaoConfirmacao = Envio
            Case "210210" : HouveRespostaEventoDeManifestacaoCiencia = True : DataHoraEnvioEventoDeManifestacaoCiencia = Envio
            Case "210220" : HouveRespostaEventoDeManifestacaoDesconhecimento = True : DataHoraEnvioEventoDeManifestacaoDesconhecimento = Envio
            Case "210240" : HouveRespostaEventoDeManifestacaoNaoRealizada = True : DataHoraEnvioEventoDeManifestacaoNaoRealizada = Envio
        End Select
    End Sub

    ''' <summary>
    ''' The rows of an event table (columns of NFE.NovaTabelaEventos) into an event table of the
    ''' base (RFDNFEEVE, RFDCTEEVE, RFDNFCEVE: its key column named), replacing the same event.
    ''' </summary>
    Friend Shared Sub GravarTabelaEventos(ByVal Comando As OleDb.OleDbCommand, ByVal Tabela As DataTable, ByVal NomeTabela As String, ByVal ColunaChave As String,
                                          ByVal CaixaEntrada As String, ByVal ChavePadrao As String)
        For Each Linha As DataRow In Tabela.Rows
            Dim Chave As String = If(Tabela.Columns.Contains("ChaveAcessoDOC"), Linha("ChaveAcessoDOC").ToString.Trim, "")
            If Chave = "" Then Chave = If(ChavePadrao, "").Trim
            Dim Campo As Func(Of String, Object) = Function(Nome) If(Tabela.Columns.Contains(Nome), CObj(Linha(Nome).ToString.Trim), CObj(""))
            Comando.Parameters.Clear()
            Comando.CommandText = "DELETE FROM " & NomeTabela & " WHERE CaixaEntrada = ? AND " & ColunaChave & " = ? AND tpEvento = ? AND nSeqEvento = ?"
            Comando.Parameters.AddWithValue("@p0", CaixaEntrada)
            Comando.Parameters.AddWithValue("@p1", Chave)
            Comando.Parameters.AddWithValue("@p2", Campo("tpEvento"))
            Comando.Parameters.AddWithValue("@p3", CInt(Val(Campo("nSeqEvento"))))
            Comando.ExecuteNonQuery()

            Comando.Parameters.Clear()
            Comando.CommandText = "INSERT INTO " & NomeTabela & " (CaixaEntrada, " & ColunaChave & ", tpEvento, nSeqEvento, verEvento, CNPJCPFAutorEvento, descEvento," &
                                  " xCorrecao, xJust, DataEvento, AmbienteSubmetido, CodigoResposta, DataHoraEnvio, VersaoAplicProcesamento, MensagemResposta," &
                                  " CNPJCPFDest, EmailDest, DataHoraRecibo, ProtocoloSefaz, EventoXML) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)"
            Dim Valores As Object() = {CaixaEntrada, Chave, Campo("tpEvento"), CInt(Val(Campo("nSeqEvento"))), Campo("verEvento"), Campo("CNPJCPFAutorEvento"),
                                       Campo("descEvento"), Campo("xCorrecao"), Campo("xJust"), DataOuNulo(Campo("DataEvento")), Campo("AmbienteSubmetido"),
                                       Campo("CodigoResposta"), DataOuNulo(Campo("DataHoraEnvio")), Campo("VersaoAplicProcesamento"), Campo("MensagemResposta"),
                                       Campo("CNPJCPFDest"), Campo("EmailDest"), DataOuNulo(Campo("DataHoraRecibo")), Campo("ProtocoloSefaz"), Campo("EventoXML")}
            For i As Integer = 0 To Valores.Length - 1
                Comando.Parameters.AddWithValue("@p" & i, Valores(i))
            Next
            Comando.ExecuteNonQuery()
        Next
    End Sub

    Private Shared Function DataOuNulo(ByVal Valor As Object) As Object
        Dim Texto As String = If(Valor, "").ToString.Trim.Replace("T", " ")
        If Texto.Length >= 19 AndAlso (Texto.Substring(19).StartsWith("-") Or Texto.Substring(19).StartsWith("+")) Then Texto = Texto.Substring(0, 19)
        If IsDate(Texto) Then Return CDate(Texto)
        Return DBNull.Value
    End Function
#End Region

#Region "Grids and report"
    ''' <summary>
    ''' Shows the events of the key (the first table of the DataSet, bound as DataSet and member
    ''' so that the caller can read the DataSet back), filtered by event type and answer code
    ''' when given.
    ''' </summary>
    Public Sub PopulaGridEventos(ByRef Grid As DataGridView, ByVal Dados As DataSet, ByVal FiltroTipoEvento As String, ByVal FiltroCodigoResposta As String, ByVal TipoXML As String)
        Grid.DataSource = Nothing
        If Dados Is Nothing OrElse Dados.Tables.Count = 0 Then Exit Sub
        Dim Tabela As DataTable = Dados.Tables(0)
        Dim Filtros As New List(Of String)
        If If(FiltroTipoEvento, "").Trim <> "" Then Filtros.Add("tpEvento = '" & FiltroTipoEvento.Trim.Replace("'", "''") & "'")
        If If(FiltroCodigoResposta, "").Trim <> "" Then Filtros.Add("CodigoResposta = '" & FiltroCodigoResposta.Trim.Replace("'", "''") & "'")
        Tabela.DefaultView.RowFilter = String.Join(" AND ", Filtros)
        Grid.DataSource = Dados
        Grid.DataMember = Tabela.TableName
        If Grid.Columns.Contains("EventoXML") Then Grid.Columns("EventoXML").Visible = False
    End Sub

    ''' <summary>
    ''' The events of the NF-e issued by the inbox (its CNPJ in the key) sent between the two
    ''' dates (dd/MM/yyyy), of one number when given (and of one event type when given).
    ''' </summary>
    Public Sub PopulaGridNotasNFEEventosSaidas(ByRef Grid As DataGridView, ByVal _CaixaEntrada As String, ByVal DataInicial As String, ByVal DataFinal As String,
                                               ByVal Progresso As Object, ByVal FiltroTipoEvento As String, ByVal NumeroNFe As String)
        Try
            Grid.DataSource = Nothing
            Dim SQL As String = "SELECT NumeroNFE = SUBSTRING(v.ChaveAcessoNFE, 26, 9), Serie = SUBSTRING(v.ChaveAcessoNFE, 23, 3), v.ChaveAcessoNFE, v.tpEvento, v.nSeqEvento," &
                                " v.descEvento, v.xCorrecao, v.xJust, v.DataHoraEnvio, v.CodigoResposta, v.MensagemResposta, v.ProtocoloSefaz, v.CNPJCPFDest" &
                                " FROM RFDNFEEVE v WITH (NOLOCK) WHERE v.CaixaEntrada = ? AND SUBSTRING(v.ChaveAcessoNFE, 7, 14) = ?" &
                                " AND v.DataEvento BETWEEN ? AND ?"
            Dim Valores As New List(Of Object) From {_CaixaEntrada, Left(If(_CaixaEntrada, "").Trim, 14), E111.Data(DataInicial), E111.Data(DataFinal)}
            If Val(NumeroNFe) <> 0 Then
                SQL &= " AND CONVERT(int, SUBSTRING(v.ChaveAcessoNFE, 26, 9)) = ?"
                Valores.Add(CInt(Val(NumeroNFe)))
            End If
            If If(FiltroTipoEvento, "").Trim <> "" Then
                SQL &= " AND v.tpEvento = ?"
                Valores.Add(FiltroTipoEvento.Trim)
            End If
            SQL &= " ORDER BY v.ChaveAcessoNFE, v.tpEvento, v.nSeqEvento"
            Grid.DataSource = AcessoBanco.Consultar(If(ConnectionStringDB <> "", ConnectionStringDB, ConnectionStringDB2), SQL, Valores.ToArray)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        End Try
    End Sub

    ''' <summary>Prints the events of the issued NF-e shown in the grid (Relatorios\rptNFEEventosSaidas.rpt).</summary>
    Public Sub RelNFEEventosSaidas(ByVal _CaixaEntrada As String, ByVal NomeCaixaEntrada As String, ByVal DataInicial As String, ByVal DataFinal As String, ByRef Grid As DataGridView)
        Dim Tabela As New DataTable("NFEEventosSaidas")
        For Each Coluna As DataGridViewColumn In Grid.Columns
            If Coluna.Visible Then Tabela.Columns.Add(If(Coluna.DataPropertyName <> "", Coluna.DataPropertyName, Coluna.Name), GetType(String))
        Next
        For Each Linha As DataGridViewRow In Grid.Rows
            If Linha.IsNewRow Then Continue For
            Dim Nova As DataRow = Tabela.NewRow
            For Each Coluna As DataColumn In Tabela.Columns
                Nova(Coluna.ColumnName) = If(Linha.Cells(Coluna.ColumnName).Value, "").ToString
            Next
            Tabela.Rows.Add(Nova)
        Next
        If Tabela.Rows.Count = 0 Then
            MsgBox("Nenhuma linha encontrada para o relatório.", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If
        Try
            Dim Documento As New CrystalDecisions.CrystalReports.Engine.ReportDocument
            Documento.Load(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Relatorios", "rptNFEEventosSaidas.rpt"))
            Documento.SetDataSource(Tabela)
            Documento.DataDefinition.FormulaFields("CaixaEntrada").Text = TORROREXMonitorFuncoes.aspas(If(_CaixaEntrada, "").Trim & " - " & If(NomeCaixaEntrada, "").Trim)
            Documento.DataDefinition.FormulaFields("Periodo").Text = TORROREXMonitorFuncoes.aspas("Período: " & DataInicial & " a " & DataFinal)
            Using Tela As New Form
                Tela.Text = "Eventos das NF-e de Saída"
                Tela.WindowState = FormWindowState.Maximized
                Dim Visualizador As New CrystalDecisions.Windows.Forms.CrystalReportViewer With {.Dock = DockStyle.Fill}
                Tela.Controls.Add(Visualizador)
                Visualizador.ReportSource = Documento
                Tela.ShowDialog()
            End Using
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ERRO")
        End Try
    End Sub
#End Region

End Class
