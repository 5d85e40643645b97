''' <summary>
''' The check the transmission robots (JalroTo's ECF/NF1 upload and the XML processing of
''' BACALHAU_ProcessarXML) make before a file of an inbox is sent: the inbox (its CNPJ) is looked
''' up in the central base (MYGASGER of the installation's server) with its centralizer, and the
''' settings of both are handed back through the ByRef arguments (connection strings of the
''' centralizer's base, contract dates, SEFAZ login, notification addresses).
''' </summary>
Public Class RFDMonitorValidaCaixaEntrada

    ''' <summary>
    ''' True when the inbox may receive the file. False when the inbox is not registered or not
    ''' active, or its centralizer is not active (an expired trial included): the reason goes to
    ''' the log. A centralizer in maintenance (status M), or a central base that cannot be reached,
    ''' sets BaseCentralizadorEmManutencao (and ProblemaTelveza when the base failed), so the
    ''' callers keep the file in the inbox for a later run. The SEFAZ login the caller passes (the
    ''' installation's) is replaced only by what the inbox has filled in.
    ''' </summary>
    Public Shared Function ValidaCaixaEntrada(ByRef BaseCentralizadorEmManutencao As Boolean,
                                              ByVal ArquivoECF As Boolean, ByVal ArquivoXML As Boolean, ByVal ArquivoNFCSAT As Boolean,
                                              ByVal DataMovimento As String, ByVal NomeArquivo As String, ByVal CaixaEntrada As String,
                                              ByVal NroFabricacao As String, ByVal Retificacao As Boolean, ByVal ExecucaoAdHoc As String,
                                              ByVal IDServidorAPP As String, ByRef ProblemaTelveza As Boolean, ByVal ArquivoLogOperacao As String,
                                              ByVal VersaoExecutavel As String, ByVal ServidorTelveza As String, ByVal Microcomputador As String,
                                              ByRef ConnectionStringDBCentralizador As String, ByRef ConnectionStringArcXML As String,
                                              ByRef ConnectionStringMYGASGER As String, ByRef IDCentralizador As String, ByRef TSPED As String,
                                              ByRef EmailDoCentralizador As String, ByRef NomeCentralizador As String,
                                              ByVal ServidorLocalCentralizador As String, ByVal PortaIP As String,
                                              ByVal EmailGerenciamentoDestinatario As String, ByRef NotificacaoEmail As String,
                                              ByRef EmailDoCliente As String, ByRef NomeDoCliente As String, ByRef TipoArmazenagemECF As String,
                                              ByRef UF As String, ByRef DataInicioEnvioXML As String, ByRef DataInicioEnvioECF As String,
                                              ByRef DataInicioEnvioNFCSAT As String, ByRef SistemaFiscalUsado As String, ByRef CodigoAcesso As String,
                                              ByRef UsuarioSefaz As String, ByRef SenhaSefaz As String, ByRef CategoriaUsuarioSefaz As String,
                                              ByRef SubirSefaz As String, ByRef AssinanteTrial As Boolean, ByVal TipoDFe As String,
                                              ByVal RodandoLocalmenteTelveza As String) As Boolean

        BaseCentralizadorEmManutencao = False
        ProblemaTelveza = False
        AssinanteTrial = False
        ConnectionStringDBCentralizador = "" : ConnectionStringArcXML = ""
        IDCentralizador = "" : TSPED = "" : EmailDoCentralizador = "" : NomeCentralizador = ""

        Dim Cnpj As String = If(CaixaEntrada, "").Trim
        Dim Tipo As String = If(ArquivoECF, "ECF", If(ArquivoXML, "XML", If(ArquivoNFCSAT, "NFC/SAT", If(TipoDFe, "").Trim)))

        ConnectionStringMYGASGER = TORROREXMonitorFuncoes.RetornaProviderDatabaseMYGASGER(ServidorTelveza, "RFDMonitor " & If(Microcomputador, "").Trim, "")

        Dim Tabela As New DataTable("CaixaEntrada")
        Try
            Using Conexao As New OleDb.OleDbConnection(ConnectionStringMYGASGER)
                Using Comando As New OleDb.OleDbCommand(SQLCaixaEntrada(), Conexao)
                    Comando.CommandTimeout = 0
                    Comando.Parameters.AddWithValue("@CaixaEntrada", Cnpj)
                    Conexao.Open()
                    Using Adaptador As New OleDb.OleDbDataAdapter(Comando)
                        Adaptador.Fill(Tabela)
                    End Using
                End Using
            End Using
        Catch ex As Exception
            ' The central base could not answer: the file waits for the next run.
            ProblemaTelveza = True
            BaseCentralizadorEmManutencao = True
            TORROREXMonitorFuncoes.GravaLogOperacao(NomeArquivo, Cnpj, "Erro - Base Central (" & If(ServidorTelveza, "").Trim & ") Não Respondeu na Validação da Caixa de Entrada: " & ex.Message, ArquivoLogOperacao)
            Return False
        End Try

        Dim Mensagem As String = ""
        Dim L As DataRow = Nothing
        If Tabela.Rows.Count = 0 Then
            Mensagem = "Erro - Caixa de Entrada " & Cnpj & " Não Cadastrada no Centralizador"
        Else
            L = Tabela.Rows(0)
            Mensagem = RecusaDoCentralizador(Texto(L("StatusCaixa")), Texto(L("StatusCentralizador")), L("DataTrial"), L("Agora"), BaseCentralizadorEmManutencao, AssinanteTrial)
        End If
        If Mensagem.Length <> 0 Then
            TORROREXMonitorFuncoes.GravaLogOperacao(NomeArquivo, Cnpj, Mensagem & " (Arquivo " & Tipo & ")", ArquivoLogOperacao)
            Return False
        End If

        IDCentralizador = Texto(L("Centralizador"))
        NomeCentralizador = Texto(L("NomeCentralizador"))
        EmailDoCentralizador = Texto(L("EmailCentralizador"))
        TSPED = Texto(L("TSPED"))
        NomeDoCliente = Texto(L("Nome"))
        EmailDoCliente = Texto(L("Email"))
        NotificacaoEmail = Texto(L("Notificacao"))
        TipoArmazenagemECF = Texto(L("TipoArmazenagemECF"))
        UF = Texto(L("UF"))
        DataInicioEnvioXML = DataTexto(L("DataInicioEnvioXML"))
        DataInicioEnvioECF = DataTexto(L("DataInicioEnvioECF"))
        DataInicioEnvioNFCSAT = DataTexto(L("DataInicioEnvioNFCSAT"))
        SistemaFiscalUsado = Texto(L("SistemaFiscalUsado"))
        CodigoAcesso = Texto(L("CodigoAcesso"))
        SubirSefaz = If(Texto(L("SubirSefaz")).ToUpper = "S", "S", "N")
        If Texto(L("UsuarioSefaz")).Length <> 0 Then UsuarioSefaz = Texto(L("UsuarioSefaz"))
        If Texto(L("SenhaSefaz")).Length <> 0 Then SenhaSefaz = Texto(L("SenhaSefaz"))
        If Texto(L("CategoriaUsuarioSefaz")).Length <> 0 Then CategoriaUsuarioSefaz = Texto(L("CategoriaUsuarioSefaz"))

        ' A robot running at the centralizer's own site reaches its base on the local server.
        Dim Servidor As String = Texto(L("ServidorLocalRemoto"))
        Dim Porta As String = Texto(L("PortaIP"))
        If If(RodandoLocalmenteTelveza, "").Trim.ToUpper = "S" AndAlso If(ServidorLocalCentralizador, "").Trim.Length <> 0 Then
            Servidor = ServidorLocalCentralizador.Trim
            Porta = If(PortaIP, "").Trim
        End If
        ConnectionStringDBCentralizador = TORROREXMonitorFuncoes.RetornaProviderDatabaseCentralizador(IDCentralizador, Texto(L("TipoBase")), Servidor, Porta, "RFDMonitor " & If(Microcomputador, "").Trim, "", "")
        ' The XML archive tables live in the centralizer's base.
        ConnectionStringArcXML = ConnectionStringDBCentralizador

        TORROREXMonitorFuncoes.GravaLogOperacao(NomeArquivo, Cnpj, "Caixa de Entrada Validada no Centralizador: " & IDCentralizador & " - " & NomeCentralizador & If(AssinanteTrial, " (TRIAL)", ""), ArquivoLogOperacao)
        Return True

    End Function

    ''' <summary>
    ''' The inbox (by its CNPJ) with its centralizer; an active inbox comes first. Agora is the
    ''' server's clock, against which a trial is measured.
    ''' </summary>
    Friend Shared Function SQLCaixaEntrada() As String
        Dim SQL As String = "select Centralizador = e.Centralizador, StatusCaixa = isnull(e.Status,''), Nome = isnull(e.Nome,''),"
        SQL &= " Email = isnull(e.Email,''), Notificacao = isnull(e.Notificacao,''), TipoArmazenagemECF = isnull(e.TipoArmazenagemECF,''),"
        SQL &= " UF = isnull(e.UF,''), e.DataInicioEnvioXML, e.DataInicioEnvioECF, e.DataInicioEnvioNFCSAT,"
        SQL &= " SistemaFiscalUsado = isnull(e.SistemaFiscalUsado,''), CodigoAcesso = isnull(e.CodigoAcesso,''),"
        SQL &= " UsuarioSefaz = isnull(e.UsuarioSefaz,''), SenhaSefaz = isnull(e.SenhaSefaz,''), CategoriaUsuarioSefaz = isnull(e.CategoriaUsuarioSefaz,''),"
        SQL &= " SubirSefaz = isnull(e.TORROREXWeb,'N'), TSPED = isnull(e.TSPED,'N'),"
        SQL &= " NomeCentralizador = isnull(c.Nome,''), EmailCentralizador = isnull(c.Email,''), StatusCentralizador = isnull(c.Status,''),"
        SQL &= " c.DataTrial, TipoBase = isnull(c.TipoBase,''), ServidorLocalRemoto = isnull(c.ServidorLocalRemoto,''), PortaIP = isnull(c.PortaIP,''),"
        SQL &= " Agora = getdate()"
        SQL &= " from TORROREXCaixaEntrada e with (NOLOCK)"
        SQL &= " inner join TORROREXCentralizador c with (NOLOCK) on c.Identificacao = e.Centralizador and isnull(c.TipoRegistro,'C') = 'C'"
        SQL &= " where e.Identificacao = ?"
        SQL &= " order by case when e.Status = 'A' then 0 else 1 end, e.Centralizador"
        Return SQL
    End Function

    ''' <summary>
    ''' Why the inbox may not receive ("" when it may): the inbox must be active (A); the
    ''' centralizer active (A), or in trial (T) up to its DataTrial by the server's clock (a
    ''' missing or unreadable DataTrial counts as expired), which sets AssinanteTrial; a
    ''' centralizer in maintenance (M) sets EmManutencao.
    ''' </summary>
    Public Shared Function RecusaDoCentralizador(ByVal StatusCaixa As String, ByVal StatusCentralizador As String, ByVal DataTrial As Object, ByVal Agora As Object,
                                                 ByRef EmManutencao As Boolean, ByRef AssinanteTrial As Boolean) As String
        EmManutencao = False
        AssinanteTrial = False
        Select Case If(StatusCentralizador, "").Trim.ToUpper
            Case "M"
                EmManutencao = True
                Return "Base de Dados do Centralizador em Manutenção/Upgrade: Arquivo Mantido na Caixa de Entrada"
            Case "T"
                Dim Fim, Hoje As Date
                If Not TORROREXMonitorFuncoes.LeDataDoValor(DataTrial, Fim) Then Return "Erro - Período de Trial/Teste do Centralizador Expirado"
                If Not TORROREXMonitorFuncoes.LeDataDoValor(Agora, Hoje) Then Hoje = Now
                If Fim.Date < Hoje.Date Then Return "Erro - Período de Trial/Teste do Centralizador Expirado"
                AssinanteTrial = True
            Case "A"
            Case Else
                Return "Erro - Centralizador Não Está Ativo"
        End Select
        If If(StatusCaixa, "").Trim.ToUpper <> "A" Then Return "Erro - Caixa de Entrada Não Está Ativa"
        Return ""
    End Function

    Private Shared Function Texto(ByVal Valor As Object) As String
        If Valor Is Nothing OrElse TypeOf Valor Is DBNull Then Return ""
        Return Convert.ToString(Valor).Trim
    End Function

    Private Shared Function DataTexto(ByVal Valor As Object) As String
        Dim Data As Date
        If Not TORROREXMonitorFuncoes.LeDataDoValor(Valor, Data) Then Return ""
        Return Data.ToString("dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture)
    End Function

End Class
