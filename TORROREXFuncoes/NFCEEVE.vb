''' <summary>
''' The events of an NFC-e (model 65: cancelamento, substituição), consulted at the SEFAZ
''' (consSitNFe of the key) and kept in table RFDNFCEVE of the inbox (key column ChaveAcessoNFC).
''' </summary>
Public Class NFCEEVE

    Private ConnectionStringDB As String = ""
    Private NotaFiscalSQL As String = "S"
    Private CaixaEntrada As String = ""

    Public WServ As New NFE
    Public HouveRespostaEventoDeCancelamento As Boolean = False

    Public Sub New(ByVal _ConnectionStringDB As String, ByVal _NotaFiscalSQL As String, ByVal _CaixaEntrada As String)
        ConnectionStringDB = If(_ConnectionStringDB, "")
        NotaFiscalSQL = If(_NotaFiscalSQL, "S")
        CaixaEntrada = If(_CaixaEntrada, "").Trim
    End Sub

    ''' <summary>
    ''' The events of the NFC-e key (consultation layout leiauteConsSitNFe), with the
    ''' certificate or through RFDWS with the public one ("S"), kept in RFDNFCEVE; returns how
    ''' many came.
    ''' </summary>
    Public Function NovaConsultarEventosXML(ByVal Certificado As Security.Cryptography.X509Certificates.X509Certificate2, ByVal OpcaoCertificadoPublico As String,
                                            ByVal CNPJEmitente As String, ByVal Serie As String, ByVal Numero As String, ByVal ChaveAcessoNFC As String,
                                            ByVal Status As String, ByVal PathNFeWSDL As String, ByVal CertificadoSerial As String, ByVal leiauteConsSitNFe As String,
                                            ByVal PathNFeXML As String, ByVal ConnectionStringDB2 As String, ByVal IDCentralizador As String, ByVal TSPED As String,
                                            ByVal Origem As String) As Integer
        WServ.ChaveAcessoNFE = If(ChaveAcessoNFC, "").Trim
        WServ.CertificadoSerial = If(CertificadoSerial, "")
        If If(leiauteConsSitNFe, "").Trim <> "" Then WServ.VersaoDados = leiauteConsSitNFe.Trim
        If If(OpcaoCertificadoPublico, "").Trim = "S" Or Certificado Is Nothing Then
            WServ.ExecutaWebServicesConsultaNFE(IDCentralizador, CaixaEntrada, WServ.ChaveAcessoNFE, OpcaoCertificadoPublico, PathNFeXML)
        Else
            WServ.NFEExecutaWebServices(ConnectionStringDB2, NFE.UrlWSDL.NfeConsulta, PathNFeXML, Certificado)
        End If
        If WServ.CodigoResposta = "-01" Then Throw New Exception(WServ.MensagemResposta)
        HouveRespostaEventoDeCancelamento = WServ.HouveRespostaEventoDeCancelamento
        If WServ.TabelaEventos.Rows.Count = 0 Then Return 0
        Using Conexao As New OleDb.OleDbConnection(ConnectionStringDB)
            Conexao.Open()
            Using Comando As OleDb.OleDbCommand = Conexao.CreateCommand()
                NFEEVE.GravarTabelaEventos(Comando, WServ.TabelaEventos, "RFDNFCEVE", "ChaveAcessoNFC", CaixaEntrada, WServ.ChaveAcessoNFE)
            End Using
        End Using
        Return WServ.TabelaEventos.Rows.Count
    End Function

End Class
