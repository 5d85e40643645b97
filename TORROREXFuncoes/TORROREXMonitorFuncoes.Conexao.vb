
''' <summary>
''' Connection strings, servers and the database helpers: the OLE DB strings the callers open
''' (MYGASGER, CAT, centralizers, SPED bases), the lookups of inboxes, bases and groups in the
''' central base, the archived XMLs, the ECF and NFC-e uploads, users, permissions and statuses.
''' Every connection string uses the SQLOLEDB provider and the taldato login, whose password the
''' installation keeps (Diversos.taldatoSenha); no server name is fixed here: it comes from the
''' caller or from the installation's INI files.
''' </summary>
Partial Public Class TORROREXMonitorFuncoes

    ''' <summary>Names of the servers of the central installation; a server name is known by the one it holds.</summary>
    Friend Shared ReadOnly InstanciasServidores As String() = {"BRANCO", "AMARELO", "AZUL", "VERDE", "VERMELHO", "ROXO", "PRETO"}

#Region "Strings de conexão"

    ''' <summary>
    ''' The string for one database of one server: SQLOLEDB, the taldato login, us_english and the
    ''' pool settings every string of the program uses; the user (or robot) name goes as the
    ''' Application Name, so the server shows who is connected. Brackets around the database name
    ''' are dropped. No server gives "".
    ''' </summary>
    Public Shared Function RetornaProviderDatabaseGenericoNoProvedor(ByVal Servidor As String, ByVal Database As String, ByVal Usuario As String) As String
        Dim NomeServidor As String = If(Servidor, "").Trim
        If NomeServidor.Length = 0 Then Return ""
        Dim Base As String = If(Database, "").Trim.Replace("[", "").Replace("]", "")
        Dim S As String = "Provider=SQLOLEDB.1;Data Source=" & NomeServidor &
                          ";Initial Catalog=" & Base &
                          ";User ID=taldato;password=" & Diversos.taldatoSenha &
                          ";LANGUAGE=us_english;Use Procedure for Prepare=1;Connection Lifetime=0;Max Pool Size=100;Pooling=True"
        Dim Aplicacao As String = If(Usuario, "").Replace(";", " ").Replace("=", " ").Trim
        If Aplicacao.Length <> 0 Then S &= ";Application Name=" & Aplicacao
        Return S
    End Function

    ''' <summary>
    ''' The central base (MYGASGER) of the licensing server. An empty server is the one the
    ''' installation names in its INI (see ServidorCentralDaInstalacao). A session logged in the
    ''' homologation environment ("S") says so in its Application Name.
    ''' </summary>
    Public Shared Function RetornaProviderDatabaseMYGASGER(ByVal Servidor As String, ByVal Usuario As String, ByVal LogadoAmbienteHomologacao As String) As String
        Dim Aplicacao As String = If(Usuario, "").Trim
        If If(LogadoAmbienteHomologacao, "").Trim.ToUpper = "S" Then Aplicacao = (Aplicacao & " (HOMOLOGACAO)").Trim
        Return RetornaProviderDatabaseGenericoNoProvedor(ServidorOuPadrao(Servidor), "MYGASGER", Aplicacao)
    End Function

    ''' <summary>The CAT base (RFDCAT) of the given server, or of the installation's central server.</summary>
    Public Shared Function RetornaProviderDatabaseCAT(ByVal Servidor As String, ByVal Usuario As String) As String
        Return RetornaProviderDatabaseGenericoNoProvedor(ServidorOuPadrao(Servidor), "RFDCAT", Usuario)
    End Function

    ''' <summary>
    ''' The database of a centralizer: named by its identifier, on its server (ServidorLocalRemoto
    ''' of TORROREXCentralizador), with PortaIP added when the server names none. When a history
    ''' server is given and the chosen exercise is 2011 or later, the base of that exercise on the
    ''' history server is used instead. No server gives "", which the callers report as an
    ''' installation not configured. TipoBase does not change the string.
    ''' </summary>
    Public Shared Function RetornaProviderDatabaseCentralizador(ByVal IDCentralizador As String, ByVal TipoBase As String, ByVal ServidorLocalRemoto As String,
                                                                ByVal PortaIP As String, ByVal Usuario As String,
                                                                ByVal IPServerHist As String, ByVal ExercicioEscolhido As String) As String
        Dim Servidor As String = If(ServidorLocalRemoto, "").Trim
        If Servidor.Length = 0 Then Return ""
        If If(PortaIP, "").Trim.Length <> 0 AndAlso Servidor.IndexOf(","c) < 0 Then Servidor &= "," & PortaIP.Trim
        If UsaServidorHistorico(IPServerHist, ExercicioEscolhido) Then Servidor = IPServerHist.Trim
        Return RetornaProviderDatabaseGenericoNoProvedor(Servidor, IDCentralizador, Usuario)
    End Function

    ''' <summary>The history server holds the exercises from 2011 on.</summary>
    Friend Shared Function UsaServidorHistorico(ByVal IPServerHist As String, ByVal ExercicioEscolhido As String) As Boolean
        Return If(IPServerHist, "").Trim.Length <> 0 AndAlso Val(If(ExercicioEscolhido, "")) >= 2011
    End Function

    ''' <summary>
    ''' The instance name of a server (or of the Data Source of a connection string): the first of
    ''' BRANCO, AMARELO, AZUL, VERDE, VERMELHO, ROXO, PRETO the name holds, whatever its case. The
    ''' callers use it as the linked server name ([BRANCO].[base].dbo...). Any other server gives
    ''' its own name, without the port.
    ''' </summary>
    Public Shared Function RetornaNomeInstanciaServidorLocalRemoto(ByVal ServidorOuConnectionString As String) As String
        Dim Servidor As String = If(ServidorOuConnectionString, "").Trim
        Dim Builder As New System.Data.Common.DbConnectionStringBuilder
        If Servidor.Contains("=") Then
            Try
                Builder.ConnectionString = Servidor
                If Builder.ContainsKey("Data Source") Then Servidor = CStr(Builder("Data Source"))
            Catch ex As ArgumentException
            End Try
        End If
        For Each Nome As String In InstanciasServidores
            If Servidor.ToUpper.IndexOf(Nome) >= 0 Then Return Nome
        Next
        If Servidor.IndexOf(","c) >= 0 Then Servidor = Servidor.Substring(0, Servidor.IndexOf(","c))
        Return Servidor.Trim
    End Function

    ''' <summary>
    ''' The connection to the SPED base of an inbox: IPServidorSPED and NomeDatabaseSPED of
    ''' TORROREXCaixaEntrada (returned through the two ByRef arguments). A base not yet in
    ''' production (neither PRD nor TSPED "S") is given only when AceitaBaseHomologacao is True.
    ''' The history server replaces the SPED server as for the centralizer. "" when the inbox has
    ''' no SPED base.
    ''' </summary>
    Public Shared Function DescobreConexaoSPEDCaixaEntrada(ByVal ConnectionStringMYGASGER As String, ByVal Usuario As String,
                                                           ByRef IPServidorSPED As String, ByRef NomeDatabaseSPED As String,
                                                           ByVal CaixaEntrada As String, ByVal IDCentralizador As String,
                                                           ByVal AceitaBaseHomologacao As Boolean,
                                                           Optional ByVal IPServerHist As String = "", Optional ByVal ExercicioEscolhido As String = "") As String
        IPServidorSPED = ""
        NomeDatabaseSPED = ""
        Dim SQL As String = "select IPServidorSPED = isnull(e.IPServidorSPED,''), NomeDatabaseSPED = isnull(e.NomeDatabaseSPED,''),"
        SQL &= " PRD = isnull(e.PRD,'N'), TSPED = isnull(e.TSPED,'N')"
        SQL &= " from TORROREXCaixaEntrada e with (NOLOCK)"
        SQL &= " where e.Identificacao = ?"
        SQL &= " and e.Centralizador = ?"
        Dim Tabela As DataTable = ConsultaTabela(ConnectionStringMYGASGER, SQL, CaixaEntrada, IDCentralizador)
        If Tabela.Rows.Count = 0 Then Return ""
        Dim Linha As DataRow = Tabela.Rows(0)
        If Not AceitaBaseHomologacao AndAlso CStr(Linha("PRD")).Trim <> "S" AndAlso CStr(Linha("TSPED")).Trim <> "S" Then Return ""
        IPServidorSPED = CStr(Linha("IPServidorSPED")).Trim
        NomeDatabaseSPED = CStr(Linha("NomeDatabaseSPED")).Trim
        If IPServidorSPED.Length = 0 OrElse NomeDatabaseSPED.Length = 0 Then Return ""
        Dim Servidor As String = If(UsaServidorHistorico(IPServerHist, ExercicioEscolhido), IPServerHist.Trim, IPServidorSPED)
        Return RetornaProviderDatabaseGenericoNoProvedor(Servidor, NomeDatabaseSPED, Usuario)
    End Function

    ''' <summary>
    ''' The connection string of the inbox's own external system (the store's ERP the
    ''' synchronisations read), kept in ConnectionStringExterna of TORROREXCaixaEntrada; "" when
    ''' none is set.
    ''' </summary>
    Public Shared Function DescobreConnectionStringExterna(ByVal ConnectionStringMYGASGER As String, ByVal CaixaEntrada As String) As String
        Dim SQL As String = "select ConnectionStringExterna = isnull(ConnectionStringExterna,'') from TORROREXCaixaEntrada with (NOLOCK) where Identificacao = ?"
        Return ValorTexto(ConnectionStringMYGASGER, SQL, CaixaEntrada).Trim
    End Function

    ''' <summary>
    ''' The servers and data of a centralizer (and of one of its inboxes when given) from the
    ''' central base: its server and database (the centralizer's own base, or the SPED base of the
    ''' inbox when ModeloBase is S, P or SPED), and the name, CNPJ, IE and address of the inbox (or
    ''' of the centralizer when no inbox is given). TipoBase "ONLI" takes the centralizer's online
    ''' server. Every output starts empty; a centralizer not found leaves them empty.
    ''' </summary>
    Public Shared Sub RecuperaServidoresDatabases2(ByRef Servidor As String, ByRef Database As String, ByRef NomeFantasia As String, ByRef RazaoSocial As String,
                                                   ByRef CNPJ As String, ByRef InscricaoEstadual As String, ByRef Logradouro As String, ByRef Numero As String,
                                                   ByRef Bairro As String, ByRef Cidade As String,
                                                   ByVal ConnectionStringMYGASGER As String, ByVal Centralizador As String, ByVal CaixaEntrada As String,
                                                   ByVal TipoBase As String, ByVal ModeloBase As String)
        Servidor = "" : Database = "" : NomeFantasia = "" : RazaoSocial = "" : CNPJ = "" : InscricaoEstadual = ""
        Logradouro = "" : Numero = "" : Bairro = "" : Cidade = ""
        Dim SQL As String = "select c.Identificacao, NomeCentralizador = isnull(c.Nome,''),"
        SQL &= " ServidorLocalRemoto = isnull(c.ServidorLocalRemoto,''), PortaIP = isnull(c.PortaIP,''),"
        SQL &= " CaixaEntrada = isnull(e.Identificacao,''), NomeCaixa = isnull(e.Nome,''), IE = isnull(e.IE,''),"
        SQL &= " Endereco = isnull(e.Endereco,''), Nro = isnull(e.Nro,''), Bairro = isnull(e.Bairro,''), Cidade = isnull(e.Cidade,''),"
        SQL &= " IPServidorSPED = isnull(e.IPServidorSPED,''), NomeDatabaseSPED = isnull(e.NomeDatabaseSPED,'')"
        SQL &= " from TORROREXCentralizador c with (NOLOCK)"
        SQL &= " left join TORROREXCaixaEntrada e with (NOLOCK) on e.Centralizador = c.Identificacao and e.Identificacao = ?"
        SQL &= " where c.Identificacao = ?"
        SQL &= " and isnull(c.TipoRegistro,'C') = 'C'"
        Dim Tabela As DataTable = ConsultaTabela(ConnectionStringMYGASGER, SQL, If(CaixaEntrada, "").Trim, If(Centralizador, "").Trim)
        If Tabela.Rows.Count = 0 Then Exit Sub
        Dim L As DataRow = Tabela.Rows(0)
        Dim Modelo As String = If(ModeloBase, "").Trim.ToUpper
        If (Modelo = "S" OrElse Modelo = "P" OrElse Modelo = "SPED") AndAlso CStr(L("NomeDatabaseSPED")).Trim.Length <> 0 Then
            Servidor = CStr(L("IPServidorSPED")).Trim
            Database = CStr(L("NomeDatabaseSPED")).Trim
        Else
            Servidor = CStr(L("ServidorLocalRemoto")).Trim
            If CStr(L("PortaIP")).Trim.Length <> 0 AndAlso Servidor.IndexOf(","c) < 0 Then Servidor &= "," & CStr(L("PortaIP")).Trim
            Database = CStr(L("Identificacao")).Trim
        End If
        If CStr(L("CaixaEntrada")).Trim.Length <> 0 Then
            NomeFantasia = CStr(L("NomeCaixa")).Trim
            CNPJ = CStr(L("CaixaEntrada")).Trim
            InscricaoEstadual = CStr(L("IE")).Trim
            Logradouro = CStr(L("Endereco")).Trim
            Numero = CStr(L("Nro")).Trim
            Bairro = CStr(L("Bairro")).Trim
            Cidade = CStr(L("Cidade")).Trim
        Else
            NomeFantasia = CStr(L("NomeCentralizador")).Trim
            CNPJ = CStr(L("Identificacao")).Trim
        End If
        RazaoSocial = NomeFantasia
    End Sub

    ''' <summary>
    ''' The server that a connection without one goes to: the licensing server the installation
    ''' names in RFD.INI ([RFDMONITORSERVICES] ServidorTelveza) or, for the robots, in TORROREX.INI
    ''' ([RFDMONITORSERVICES] ServidorCelera). "" when neither names one.
    ''' </summary>
    Friend Shared Function ServidorCentralDaInstalacao() As String
        Dim Pasta As String = AppDomain.CurrentDomain.BaseDirectory
        Dim Servidor As String = INIRead(Path.Combine(Pasta, "RFD.INI"), "RFDMONITORSERVICES", "ServidorTelveza", "").Trim
        If Servidor.Length = 0 Then Servidor = INIRead(Path.Combine(Pasta, "TORROREX.INI"), "RFDMONITORSERVICES", "ServidorCelera", "").Trim
        Return Servidor
    End Function

    Private Shared Function ServidorOuPadrao(ByVal Servidor As String) As String
        If If(Servidor, "").Trim.Length <> 0 Then Return Servidor.Trim
        Return ServidorCentralDaInstalacao()
    End Function

#End Region

#Region "Acesso ao banco (OleDb)"

    ''' <summary>Runs a query with positional parameters and returns its rows.</summary>
    Private Shared Function ConsultaTabela(ByVal ConnectionString As String, ByVal SQL As String, ParamArray Parametros As Object()) As DataTable
        Dim Tabela As New DataTable("Tabela")
        Using Conexao As New OleDbConnection(ConnectionString)
            Using Comando As New OleDbCommand(SQL, Conexao)
                Comando.CommandTimeout = 0
                AdicionaParametrosOleDb(Comando, Parametros)
                Conexao.Open()
                Using Adaptador As New OleDbDataAdapter(Comando)
                    Adaptador.Fill(Tabela)
                End Using
            End Using
        End Using
        Return Tabela
    End Function

    ''' <summary>Runs a command with positional parameters and returns the rows it changed.</summary>
    Private Shared Function ExecutaComando(ByVal ConnectionString As String, ByVal SQL As String, ParamArray Parametros As Object()) As Integer
        Using Conexao As New OleDbConnection(ConnectionString)
            Using Comando As New OleDbCommand(SQL, Conexao)
                Comando.CommandTimeout = 0
                AdicionaParametrosOleDb(Comando, Parametros)
                Conexao.Open()
                Return Comando.ExecuteNonQuery()
            End Using
        End Using
    End Function

    ''' <summary>The first column of the first row as text; "" when there is none.</summary>
    Private Shared Function ValorTexto(ByVal ConnectionString As String, ByVal SQL As String, ParamArray Parametros As Object()) As String
        Dim Tabela As DataTable = ConsultaTabela(ConnectionString, SQL, Parametros)
        If Tabela.Rows.Count = 0 Then Return ""
        Return ValorComoTexto(Tabela.Rows(0)(0))
    End Function

    ''' <summary>OLE DB binds "?" by position: the values go in the order given; Nothing is sent as "".</summary>
    Private Shared Sub AdicionaParametrosOleDb(ByVal Comando As OleDbCommand, ByVal Parametros As Object())
        Comando.Parameters.Clear()
        If Parametros Is Nothing Then Exit Sub
        For I As Integer = 0 To Parametros.Length - 1
            Comando.Parameters.AddWithValue("@p" & I, If(Parametros(I), CObj("")))
        Next
    End Sub

    ''' <summary>Runs a query on a command the caller keeps open (reopening its connection when closed).</summary>
    Private Shared Function ConsultaNoComando(ByVal Comando As OleDbCommand, ByVal SQL As String, ParamArray Parametros As Object()) As DataTable
        Dim Tabela As New DataTable("Tabela")
        If Comando.Connection IsNot Nothing AndAlso Comando.Connection.State = ConnectionState.Closed Then Comando.Connection.Open()
        Comando.CommandText = SQL
        AdicionaParametrosOleDb(Comando, Parametros)
        Using Adaptador As New OleDbDataAdapter(Comando)
            Adaptador.Fill(Tabela)
        End Using
        Comando.Parameters.Clear()
        Return Tabela
    End Function

    ''' <summary>
    ''' A value written by a caller already as a SQL literal ('x'), as some callers hand the inbox
    ''' over, read back as the plain value for a parameter.
    ''' </summary>
    Friend Shared Function SemAspasSQL(ByVal Valor As String) As String
        Dim S As String = If(Valor, "").Trim
        If S.Length >= 2 AndAlso S.StartsWith("'") AndAlso S.EndsWith("'") Then S = S.Substring(1, S.Length - 2).Replace("''", "'")
        Return S
    End Function

#End Region

#Region "XML arquivados"

    ''' <summary>The NF-e XML kept in the XML archive (NFEXML); Mensagem says when it is not there.</summary>
    Public Shared Sub ARCHIVE_XMLNFE(ByVal Comando As OleDbCommand, ByVal ChaveAcessoNFE As String, ByRef ConteudoXML As String, ByRef Mensagem As String)
        Dim Tabela As DataTable = ConsultaNoComando(Comando, "select ConteudoXML from NFEXML with (NOLOCK) where ChaveAcessoNFE = ?", If(ChaveAcessoNFE, "").Trim)
        ConteudoXML = If(Tabela.Rows.Count = 0, "", ValorComoTexto(Tabela.Rows(0)(0)))
        Mensagem = If(ConteudoXML.Trim.Length = 0, "XML Não Localizado", "")
    End Sub

    ''' <summary>The NFC-e XML kept in the XML archive (NFCXML); "" when it is not there.</summary>
    Public Shared Sub ARCHIVE_XMLNFC(ByVal Comando As OleDbCommand, ByVal ChaveAcessoNFE As String, ByRef ConteudoXML As String)
        Dim Tabela As DataTable = ConsultaNoComando(Comando, "select ConteudoXML from NFCXML with (NOLOCK) where ChaveAcessoNFE = ?", If(ChaveAcessoNFE, "").Trim)
        ConteudoXML = If(Tabela.Rows.Count = 0, "", ValorComoTexto(Tabela.Rows(0)(0)))
    End Sub

    ''' <summary>The CT-e XML kept in the XML archive (CTEXML); "" when it is not there.</summary>
    Public Shared Sub ARCHIVE_XMLCTE(ByVal Comando As OleDbCommand, ByVal ChaveAcessoCTE As String, ByRef ConteudoXML As String)
        Dim Tabela As DataTable = ConsultaNoComando(Comando, "select ConteudoXML from CTEXML with (NOLOCK) where ChaveAcessoCTE = ?", If(ChaveAcessoCTE, "").Trim)
        ConteudoXML = If(Tabela.Rows.Count = 0, "", ValorComoTexto(Tabela.Rows(0)(0)))
    End Sub

    ''' <summary>The issuer registration query (ConsultaCadEmitXML) kept with the CT-e in RFDCTE; "" when none.</summary>
    Public Shared Sub ARCHIVE_XMLCTEConsultaEmitente(ByVal Comando As OleDbCommand, ByVal ChaveAcessoCTE As String, ByRef ConteudoXML As String)
        Dim Tabela As DataTable = ConsultaNoComando(Comando, "select ConsultaCadEmitXML = isnull(ConsultaCadEmitXML,'') from RFDCTE with (NOLOCK) where ChaveAcessoCTE = ?", If(ChaveAcessoCTE, "").Trim)
        ConteudoXML = If(Tabela.Rows.Count = 0, "", ValorComoTexto(Tabela.Rows(0)(0)))
    End Sub

    ''' <summary>
    ''' The SAT coupon XML and its cancelling XML kept in the XML archive (SATXML); both "" when
    ''' the key is not there. A CaixaEntrada, when given, must match too.
    ''' </summary>
    Public Shared Sub ARCHIVE_XMLSAT(ByVal Comando As OleDbCommand, ByVal ChaveAcessoNFE As String, ByRef ConteudoXML As String, ByRef ConteudoXMLCancelamento As String, Optional ByVal CaixaEntrada As String = "")
        Dim SQL As String = "select ConteudoXML = isnull(ConteudoXML,''), ConteudoXMLCancel = isnull(ConteudoXMLCancel,'') from SATXML with (NOLOCK) where ChaveAcessoNFE = ?"
        Dim Tabela As DataTable
        If If(CaixaEntrada, "").Trim.Length <> 0 Then
            Tabela = ConsultaNoComando(Comando, SQL & " and CaixaEntrada = ?", If(ChaveAcessoNFE, "").Trim, CaixaEntrada.Trim)
        Else
            Tabela = ConsultaNoComando(Comando, SQL, If(ChaveAcessoNFE, "").Trim)
        End If
        ConteudoXML = "" : ConteudoXMLCancelamento = ""
        If Tabela.Rows.Count = 0 Then Exit Sub
        ConteudoXML = ValorComoTexto(Tabela.Rows(0)("ConteudoXML"))
        ConteudoXMLCancelamento = ValorComoTexto(Tabela.Rows(0)("ConteudoXMLCancel"))
    End Sub

#End Region

#Region "Envio de ECF e NFC-e"

    ''' <summary>
    ''' Whether the ECF movement of this day already has a reception audited OK in the
    ''' centralizer: a row of RFDArquivos (model ECF) for the inbox, the ECF and the day with a
    ''' SEFAZ protocol and no SEFAZ message. The finding is written to the caller's log.
    ''' </summary>
    Public Shared Function ArquivoECFJaOKnaBase(ByVal ConnectionStringDBCentralizador As String, ByVal CNPJ As String, ByVal NomeArquivo As String,
                                                ByVal NroFabricacao As String, ByVal DataMovimento As String, ByVal ArquivoLogOperacao As String) As Boolean
        Dim Data As Date
        If Not LeDataDoValor(DataMovimento, Data) Then Return False
        Dim SQL As String = "select Qtde = count(*) from RFDArquivos with (NOLOCK)"
        SQL &= " where Identificacao = ?"
        SQL &= " and modelo = 'ECF'"
        SQL &= " and NroFabricacao = ?"
        SQL &= " and DataMovimento = ?"
        SQL &= " and isnull(rtrim(ProtocoloSefaz),'') <> ''"
        SQL &= " and isnull(UltimaMensagemSefaz,'') = ''"
        Dim Qtde As Integer = CInt(Val(ValorTexto(ConnectionStringDBCentralizador, SQL, If(CNPJ, "").Trim, If(NroFabricacao, "").Trim, Data.Date)))
        If Qtde > 0 Then GravaLogOperacao(NomeArquivo, CNPJ, "ECF " & NroFabricacao & " de " & Format(Data, "dd/MM/yyyy") & " já possui recepção auditada OK (" & Qtde & ").", ArquivoLogOperacao)
        Return Qtde > 0
    End Function

    ''' <summary>
    ''' Records a received ECF/NF1 file in the centralizer, in one transaction: a new reception
    ''' (the next SeqRecepcao of the inbox, model, ECF and period) in RFDArquivos with the SEFAZ
    ''' answer when the file was sent there, and every record of the file, in order, in
    ''' RFDRegistros. FlagProcessado becomes True when it is committed.
    ''' </summary>
    Public Shared Sub EnviaSQLECF(ByVal ConnectionStringDBCentralizador As String, ByVal NomeArquivo As String, ByVal IDCentralizador As String, ByVal CNPJ As String,
                                  ByVal TipoArq As String, ByVal NroFabricacao As String, ByVal DataInicio As String, ByVal DataFim As String,
                                  ByVal LinhaRecepcao As String, ByVal DataHoraRecepcaoSefaz As String, ByVal LogOperacaoSefaz As String,
                                  ByVal SubiuComSucessoNoSefaz As Boolean, ByVal ArquivoEntrada As String, ByRef FlagProcessado As Boolean,
                                  ByVal RegAusentes As String, ByVal Microcomputador As String, ByVal DataHoraRecepcao As String,
                                  ByVal CodigoAcesso As String, ByVal SistemaFiscalUsado As String, ByVal ArquivoLogOperacao As String, ByVal TSPED As String)
        FlagProcessado = False
        Dim Inicio, Fim As Date
        If Not LeDataDoValor(DataInicio, Inicio) Then Throw New Exception("Data Inicial do Movimento Inválida: " & DataInicio)
        If Not LeDataDoValor(DataFim, Fim) Then Fim = Inicio
        Dim Recepcao As Date
        If Not LeDataDoValor(DataHoraRecepcao, Recepcao) Then Recepcao = Now
        Dim Modelo As String = If(TipoArq, "").Trim.ToUpper
        Dim Registros As String() = File.ReadAllLines(ArquivoEntrada, Encoding.GetEncoding(1252)).Where(Function(L) L.Trim.Length <> 0).ToArray

        Using Conexao As New OleDbConnection(ConnectionStringDBCentralizador)
            Conexao.Open()
            Dim Transacao As OleDbTransaction = Conexao.BeginTransaction()
            Try
                Using Comando As New OleDbCommand("", Conexao, Transacao)
                    Comando.CommandTimeout = 0
                    Comando.CommandText = "select SeqRecepcao = isnull(max(SeqRecepcao),0) + 1 from RFDArquivos where Identificacao = ? and Modelo = ? and NroFabricacao = ? and DataMovimento = ? and DataMovimentoAte = ?"
                    AdicionaParametrosOleDb(Comando, {If(CNPJ, "").Trim, Modelo, If(NroFabricacao, "").Trim, Inicio.Date, Fim.Date})
                    Dim SeqRecepcao As Integer = CInt(Comando.ExecuteScalar())

                    Dim SQL As String = "insert into RFDArquivos (Identificacao, Modelo, NroFabricacao, DataMovimento, DataMovimentoAte, SeqRecepcao,"
                    SQL &= " DataHoraRecepcao, NomeArquivo, QtdeRegistros, ProtocoloSefaz, DataHoraProcessamentoSefaz, UltimaMensagemSefaz, LogSubida)"
                    SQL &= " values (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)"
                    Comando.CommandText = SQL
                    Dim DataSefaz As Object = DBNull.Value
                    Dim LidaSefaz As Date
                    If SubiuComSucessoNoSefaz AndAlso LeDataDoValor(DataHoraRecepcaoSefaz, LidaSefaz) Then DataSefaz = LidaSefaz
                    Dim LogSubida As String = ("Centralizador: " & IDCentralizador & " | Estação: " & Microcomputador & " | Sistema Fiscal: " & SistemaFiscalUsado &
                                               " | TSPED: " & TSPED & If(If(RegAusentes, "").Trim.Length <> 0, " | " & RegAusentes.Trim, "")).Trim
                    AdicionaParametrosOleDb(Comando, {If(CNPJ, "").Trim, Modelo, If(NroFabricacao, "").Trim, Inicio.Date, Fim.Date, SeqRecepcao,
                                                      Recepcao, If(NomeArquivo, ""), Registros.Length,
                                                      If(SubiuComSucessoNoSefaz, If(LinhaRecepcao, "").Trim, ""), DataSefaz,
                                                      If(SubiuComSucessoNoSefaz, "", If(LogOperacaoSefaz, "").Trim), LogSubida})
                    Comando.ExecuteNonQuery()

                    Comando.CommandText = "insert into RFDRegistros (Identificacao, Modelo, NroFabricacao, DataMovimento, DataMovimentoAte, SeqRecepcao, SeqRegistro, Registro) values (?, ?, ?, ?, ?, ?, ?, ?)"
                    For I As Integer = 0 To Registros.Length - 1
                        AdicionaParametrosOleDb(Comando, {If(CNPJ, "").Trim, Modelo, If(NroFabricacao, "").Trim, Inicio.Date, Fim.Date, SeqRecepcao, I + 1, Registros(I)})
                        Comando.ExecuteNonQuery()
                    Next
                End Using
                Transacao.Commit()
                FlagProcessado = True
                GravaLogOperacao(NomeArquivo, CNPJ, "Arquivo " & Modelo & " Gravado no Centralizador: " & Registros.Length & " Registros.", ArquivoLogOperacao)
            Catch
                Transacao.Rollback()
                Throw
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Keeps an NFC-e (model 65) XML read by the XML robot in the XML archive (procedure PrRFDNFC,
    ''' then a check that NFCXML holds the key), in one transaction, as the robot does for the
    ''' NF-e. On a failure the transaction is undone and an exception carrying the SQL is raised;
    ''' ProblemaTelveza tells a passing database failure (timeout, deadlock, broken link), which
    ''' is tried once more, from any other.
    ''' </summary>
    Public Shared Sub EnviaSQLNFCeXML(ByVal ConnectionStringDBCentralizador As String, ByVal ConnectionStringLANROBEX As String, ByVal ConnectionStringArcXML As String,
                                      ByVal ArquivoLogOperacao As String, ByVal NomeArquivo As String, ByVal CaixaEntrada As String,
                                      ByVal NFC As Object, ByVal TabItens As DataTable, ByVal ConteudoXML As String, ByRef ProblemaTelveza As Boolean,
                                      ByVal ExecucaoAdHoc As String, ByVal Centralizador As String, ByVal TSPED As String,
                                      ByVal SomenteBaseSemXML As Boolean, ByVal Crawler As Boolean)
        Dim ChaveAcesso As String = CStr(NFC.ChaveAcessoNFE).Trim
        Dim SQL As String = ""
        Dim NovaTentativa As Boolean = True
        Do
            Try
                Using Conexao As New OleDbConnection(ConnectionStringArcXML)
                    Conexao.Open()
                    Dim Transacao As OleDbTransaction = Conexao.BeginTransaction()
                    Try
                        Using Comando As New OleDbCommand("", Conexao, Transacao)
                            Comando.CommandTimeout = 60
                            SQL = "exec PrRFDNFC @CaixaEntrada = ?, @ChaveAcessoNFE = ?, @DataEmissao = ?, @CNPJCPFEmitente = ?, @CnpjCpf = ?, @ConteudoXML = ?"
                            Comando.CommandText = SQL
                            Comando.Parameters.Clear()
                            Comando.Parameters.AddWithValue("@CaixaEntrada", If(CaixaEntrada, ""))
                            Comando.Parameters.AddWithValue("@ChaveAcessoNFE", ChaveAcesso)
                            Dim Emissao As Date
                            Comando.Parameters.AddWithValue("@DataEmissao", If(LeDataDoValor(NFC.DataEmissao, Emissao), CObj(Emissao.Date), CObj(DBNull.Value)))
                            Comando.Parameters.AddWithValue("@CNPJCPFEmitente", CStr(NFC.CNPJCPFEmitente))
                            Comando.Parameters.AddWithValue("@CnpjCpf", CStr(NFC.CnpjCpf))
                            Comando.Parameters.Add("@ConteudoXML", OleDbType.LongVarWChar).Value = If(ConteudoXML, "")
                            Comando.ExecuteNonQuery()

                            SQL = "select ChaveAcessoNFE from NFCXML with (nolock) where ChaveAcessoNFE = ?"
                            Comando.CommandText = SQL
                            AdicionaParametrosOleDb(Comando, {ChaveAcesso})
                            If Comando.ExecuteScalar() Is Nothing Then Throw New Exception("Erro ao Certificar XML da NFC-e na Base do Archive")
                        End Using
                        Transacao.Commit()
                    Catch
                        Transacao.Rollback()
                        Throw
                    End Try
                End Using
                GravaLogOperacao(NomeArquivo, CaixaEntrada, "XML da NFC-e Guardado e Certificado com Sucesso!", ArquivoLogOperacao)
                ProblemaTelveza = False
                Exit Do
            Catch ex As Exception
                Dim Erro As String = "Mensagem do Processamento: " & ex.Message & " -> SQL: " & SQL
                GravaLogOperacao(NomeArquivo, CaixaEntrada, Erro, ArquivoLogOperacao)
                ProblemaTelveza = FalhaPassageiraBanco(ex.Message)
                If ProblemaTelveza AndAlso NovaTentativa Then
                    NovaTentativa = False
                    GravaLogOperacao(NomeArquivo, CaixaEntrada, "Mensagem do Processamento: Tentar Inserir no Banco de Dados Mais uma Vez.", ArquivoLogOperacao)
                    Continue Do
                End If
                Throw New Exception(Erro)
            End Try
        Loop
    End Sub

    ''' <summary>A database failure that passes (timeout, deadlock, broken link), told by its message.</summary>
    Friend Shared Function FalhaPassageiraBanco(ByVal Mensagem As String) As Boolean
        Dim M As String = If(Mensagem, "").ToUpper
        Return M.Contains("EXCEDIDO") OrElse M.Contains("TEMPO") OrElse M.Contains("TIMEOUT") OrElse M.Contains("DEADLOCK") OrElse
               M.Contains("BROKEN") OrElse M.Contains("DBNETLIB") OrElse M.Contains("SQLOLEDB")
    End Function

#End Region

#Region "Documentos e competências"

    ''' <summary>
    ''' Moves a note of the centralizer to status X (barred from the SPED) or back to its own
    ''' status (7 when a cancelling event exists, 4 otherwise); StatusConsultaNFe takes the given
    ''' value, and the move is written to the day's log with the user and the reason. True when
    ''' the note was found; a database failure raises.
    ''' </summary>
    Public Shared Function EnviarRemoverStatusX(ByVal Conexao As OleDbConnection, ByVal Comando As OleDbCommand, ByVal ConnectionStringDB2 As String,
                                                ByVal EnviarParaStatusX As Boolean, ByVal StatusConsultaNFe As String, ByVal CaixaEntrada As String,
                                                ByVal CNPJCPFEmitente As String, ByVal Serie As String, ByVal Numero As String, ByVal ChaveAcessoNFE As String,
                                                ByVal Usuario As String, ByVal Motivo As String) As Boolean
        If Conexao.State = ConnectionState.Closed Then Conexao.Open()
        Comando.Connection = Conexao
        Dim SQL As String = "update RFDNFE set "
        If EnviarParaStatusX Then
            SQL &= " Status = 'X',"
        Else
            SQL &= " Status = case when exists (select 1 from RFDNFEEVE v with (NOLOCK) where v.CaixaEntrada = RFDNFE.CaixaEntrada and v.ChaveAcessoNFE = RFDNFE.ChaveAcessoNFE and v.TpEvento = '110111') then '7' else '4' end,"
        End If
        SQL &= " StatusConsultaNFe = ?"
        SQL &= " where CaixaEntrada = ?"
        SQL &= " and CNPJCPFEmitente = ?"
        SQL &= " and Serie = ?"
        SQL &= " and Numero = ?"
        Dim Parametros As New List(Of Object) From {If(StatusConsultaNFe, "").Trim, If(CaixaEntrada, "").Trim, If(CNPJCPFEmitente, "").Trim, If(Serie, "").Trim, If(Numero, "").Trim}
        If If(ChaveAcessoNFE, "").Trim.Length <> 0 Then
            SQL &= " and ChaveAcessoNFE = ?"
            Parametros.Add(ChaveAcessoNFE.Trim)
        End If
        Comando.CommandText = SQL
        AdicionaParametrosOleDb(Comando, Parametros.ToArray)
        Dim Linhas As Integer = Comando.ExecuteNonQuery()
        Comando.Parameters.Clear()
        GravaLogOperacao(CaixaEntrada, Usuario, If(EnviarParaStatusX, "Enviada para Status X", "Retirada do Status X") & ": " & CNPJCPFEmitente & "/" & Serie & "/" & Numero &
                         " - Motivo: " & Motivo & " - Notas: " & Linhas, "LogOperacao_StatusX_" & Format(Now, "yyyyMMdd") & ".txt")
        Return Linhas > 0
    End Function

    ''' <summary>
    ''' Sets the status of a month of an inbox (RFDGadGetCompetencia: Status for the state
    ''' books, TipoApuracao "S", StatusFederal for the federal ones), creating the month when it
    ''' is not there yet; the action is written to the competences' log with the user and the note.
    ''' </summary>
    Public Shared Sub AtualizaStatusAcaoCompetencia(ByVal ConnectionStringDB As String, ByVal Usuario As String, ByVal CaixaEntrada As String,
                                                    ByVal Mes As String, ByVal Ano As String, ByVal Status As String, ByVal Observacao As String,
                                                    ByVal TipoApuracao As String)
        Dim Coluna As String = If(If(TipoApuracao, "").Trim.ToUpper = "F", "StatusFederal", "Status")
        Dim MesTexto As String = Format(CInt(Val(Mes)), "00")
        Dim AnoTexto As String = Format(CInt(Val(Ano)), "0000")
        Dim Linhas As Integer = ExecutaComando(ConnectionStringDB, "update RFDGadGetCompetencia set " & Coluna & " = ? where CaixaEntrada = ? and Ano = ? and Mes = ?",
                                               If(Status, "").Trim, If(CaixaEntrada, "").Trim, AnoTexto, MesTexto)
        If Linhas = 0 Then
            ExecutaComando(ConnectionStringDB, "insert RFDGadGetCompetencia (CaixaEntrada, Ano, Mes, " & Coluna & ") values (?, ?, ?, ?)",
                           If(CaixaEntrada, "").Trim, AnoTexto, MesTexto, If(Status, "").Trim)
        End If
        GravaLogOperacao(CaixaEntrada, Usuario, "Competência " & MesTexto & "/" & AnoTexto & " - " & Coluna & " = " & Status & If(If(Observacao, "").Trim.Length <> 0, " - " & Observacao, ""),
                         "LogOperacao_Competencia_" & Format(Now, "yyyyMMdd") & ".txt")
    End Sub

    ''' <summary>
    ''' The documents of the month (or of the months up to it when ChecaPeriodo is not "S") that
    ''' are not concluded (Status other than C) in the buffers: goods (Buffer_C100) with Itens,
    ''' services (Buffer_A100) with Servicos. Contexto "S" takes the inbox, "F" every branch of
    ''' its CNPJ root. One line per document; "" when all conform.
    ''' </summary>
    Public Shared Function TrazInfoDocumentosNaoConformidade(ByVal Itens As Boolean, ByVal Servicos As Boolean, ByVal Contexto As String, ByVal CaixaEntrada As String,
                                                             ByVal Ano As String, ByVal Mes As String, ByVal ChecaPeriodo As String, ByVal ConnectionString As String) As String
        Dim Saida As New StringBuilder
        Dim Tabelas As New List(Of String())
        If Itens Then Tabelas.Add({"Buffer_C100", "Mercadorias"})
        If Servicos Then Tabelas.Add({"Buffer_A100", "Serviços"})
        For Each T As String() In Tabelas
            Dim Parametros As New List(Of Object)
            Dim SQL As String = "select distinct CaixaEntrada, Ano, Mes, COD_MOD, SER, NUM_DOC, Status = isnull(Status,'') from " & T(0) & " with (NOLOCK) where "
            SQL &= FiltroCaixaEntradaContexto(Contexto, CaixaEntrada, Parametros)
            If If(ChecaPeriodo, "").Trim.ToUpper = "S" Then
                SQL &= " and Ano = ? and Mes = ?"
            Else
                SQL &= " and Ano + Mes <= ? + ?"
            End If
            Parametros.Add(Format(CInt(Val(Ano)), "0000"))
            Parametros.Add(Format(CInt(Val(Mes)), "00"))
            SQL &= " and isnull(Status,'') <> 'C'"
            SQL &= " order by CaixaEntrada, Ano, Mes, COD_MOD, SER, NUM_DOC"
            For Each L As DataRow In ConsultaTabela(ConnectionString, SQL, Parametros.ToArray).Rows
                Saida.AppendLine(T(1) & " - Caixa de Entrada: " & ValorComoTexto(L("CaixaEntrada")).Trim & " - Competência: " & ValorComoTexto(L("Mes")).Trim & "/" & ValorComoTexto(L("Ano")).Trim &
                                 " - Modelo: " & ValorComoTexto(L("COD_MOD")).Trim & " - Série: " & ValorComoTexto(L("SER")).Trim & " - Número: " & ValorComoTexto(L("NUM_DOC")).Trim &
                                 " - Status: " & ValorComoTexto(L("Status")).Trim)
            Next
        Next
        Return Saida.ToString
    End Function

    ''' <summary>
    ''' The NF-e of the month (RFDNFE, by emission date) that never had an event query
    ''' (DataHoraConsultaNFe empty and no event in RFDNFEEVE). Contexto as in
    ''' TrazInfoDocumentosNaoConformidade. One line per note; "" when there is none.
    ''' </summary>
    Public Shared Function TrazQuaisDocumentosAindaSemConsultaEventos(ByVal Contexto As String, ByVal CaixaEntrada As String, ByVal Ano As String, ByVal Mes As String,
                                                                      ByVal ConnectionString As String) As String
        Dim Parametros As New List(Of Object)
        Dim SQL As String = "select n.CaixaEntrada, n.CNPJCPFEmitente, n.Serie, n.NumeroNFE, n.ChaveAcessoNFE from RFDNFE n with (NOLOCK) where "
        SQL &= FiltroCaixaEntradaContexto(Contexto, CaixaEntrada, Parametros).Replace("CaixaEntrada", "n.CaixaEntrada")
        SQL &= " and year(n.DataEmissao) = ? and month(n.DataEmissao) = ?"
        Parametros.Add(CInt(Val(Ano)))
        Parametros.Add(CInt(Val(Mes)))
        SQL &= " and n.DataHoraConsultaNFe is null"
        SQL &= " and not exists (select 1 from RFDNFEEVE v with (NOLOCK) where v.CaixaEntrada = n.CaixaEntrada and v.ChaveAcessoNFE = n.ChaveAcessoNFE)"
        SQL &= " order by n.CaixaEntrada, n.CNPJCPFEmitente, n.Serie, n.NumeroNFE"
        Dim Saida As New StringBuilder
        For Each L As DataRow In ConsultaTabela(ConnectionString, SQL, Parametros.ToArray).Rows
            Saida.AppendLine("Caixa de Entrada: " & ValorComoTexto(L("CaixaEntrada")).Trim & " - Emitente: " & ValorComoTexto(L("CNPJCPFEmitente")).Trim &
                             " - Série: " & ValorComoTexto(L("Serie")).Trim & " - NFe: " & ValorComoTexto(L("NumeroNFE")).Trim & " - Chave: " & ValorComoTexto(L("ChaveAcessoNFE")).Trim)
        Next
        Return Saida.ToString
    End Function

    ''' <summary>"S" takes the inbox itself, "F" every inbox of its CNPJ root (the first eight digits), as the federal books do.</summary>
    Private Shared Function FiltroCaixaEntradaContexto(ByVal Contexto As String, ByVal CaixaEntrada As String, ByVal Parametros As List(Of Object)) As String
        If If(Contexto, "").Trim.ToUpper = "F" Then
            Parametros.Add(Strings.Left(If(CaixaEntrada, "").Trim, 8))
            Return "substring(CaixaEntrada, 1, 8) = ?"
        End If
        Parametros.Add(If(CaixaEntrada, "").Trim)
        Return "CaixaEntrada = ?"
    End Function

    ''' <summary>
    ''' Whether the validation works on the inbox's physical SPED base: the inbox is in production
    ''' (PRD) or integrated (INTE) "S", is not served by TurboSPED, and has a SPED base.
    ''' </summary>
    Public Shared Function UsarBaseFisicaSPED(ByVal PRD As String, ByVal INTE As String, ByVal TSPED As String, ByVal NomeDatabaseSPED As String) As Boolean
        If If(NomeDatabaseSPED, "").Trim.Length = 0 Then Return False
        If If(TSPED, "").Trim.ToUpper = "S" Then Return False
        Return If(PRD, "").Trim.ToUpper = "S" OrElse If(INTE, "").Trim.ToUpper = "S"
    End Function

#End Region

#Region "Monitor dos serviços e do robô"

    ''' <summary>
    ''' Tells the services' monitor (ValdaNoMonitor of the central base) that the application
    ''' server IDServidorAPP is running (START) or stopped (STOP), with a note and the time; the
    ''' server's row is created on its first report. A report that fails is written to the day's
    ''' operation log and does not stop the caller.
    ''' </summary>
    Public Shared Sub AtualizaValdaNoMonitor(ByVal ConnectionStringMYGASGER As String, ByVal IDServidorAPP As String, ByVal Status As String, ByVal Observacao As String)
        Try
            Dim Linhas As Integer = ExecutaComando(ConnectionStringMYGASGER,
                                                   "update ValdaNoMonitor set Status = ?, Observacao = ?, DataHoraAtualizacao = GetDate() where IDServidorAPP = ?",
                                                   If(Status, "").Trim, If(Observacao, ""), If(IDServidorAPP, "").Trim)
            If Linhas = 0 Then
                ExecutaComando(ConnectionStringMYGASGER,
                               "insert ValdaNoMonitor (IDServidorAPP, Status, Observacao, DataHoraAtualizacao) values (?, ?, ?, GetDate())",
                               If(IDServidorAPP, "").Trim, If(Status, "").Trim, If(Observacao, ""))
            End If
        Catch ex As Exception
            NovaGravaLogOperacao("", "", "", "ValdaNoMonitor - Erro ao Atualizar o Status " & If(Status, "").Trim & " do IDServidorAPP " & If(IDServidorAPP, "").Trim & ": " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The control row of the synchronisation robot of an inbox in its SPED base
    ''' (TORROREXStatusMelraVio). Operacao "O" (ciência) reads the order given from the
    ''' synchronisation screen (D = interrupt), the last and next synchronisation and the server
    ''' address, and stamps the time the robot saw them; any other operation records it with the
    ''' message. The row is created when missing.
    ''' </summary>
    Public Shared Sub GestaoStatusMelraVio(ByVal ConnectionStringSPED As String, ByVal CaixaEntrada As String, ByVal Operacao As String,
                                           ByRef OrdemInterrupcao As String, ByRef DataHoraUltimaSincronizacao As String,
                                           ByRef DataHoraProximaSincronizacao As String, ByRef AwsIP As String, ByVal Mensagem As String)
        Dim Cx As String = If(CaixaEntrada, "").Trim
        If ExecutaComando(ConnectionStringSPED, "update TORROREXStatusMelraVio set UltimaOperacao = ?, Mensagem = ?, DataHoraCiencia = GetDate() where CaixaEntrada = ?",
                          If(Operacao, "").Trim, If(Mensagem, ""), Cx) = 0 Then
            ExecutaComando(ConnectionStringSPED, "insert TORROREXStatusMelraVio (CaixaEntrada, UltimaOperacao, Mensagem, DataHoraCiencia) values (?, ?, ?, GetDate())",
                           Cx, If(Operacao, "").Trim, If(Mensagem, ""))
        End If
        Dim Tabela As DataTable = ConsultaTabela(ConnectionStringSPED,
                                                 "select OrdemInterrupcao = isnull(OrdemInterrupcao,''), DataHoraUltimaSincronizacao, DataHoraProximaSincronizacao, AwsIP = isnull(AwsIP,'') from TORROREXStatusMelraVio with (NOLOCK) where CaixaEntrada = ?",
                                                 Cx)
        OrdemInterrupcao = "" : DataHoraUltimaSincronizacao = "" : DataHoraProximaSincronizacao = "" : AwsIP = ""
        If Tabela.Rows.Count = 0 Then Exit Sub
        Dim L As DataRow = Tabela.Rows(0)
        OrdemInterrupcao = ValorComoTexto(L("OrdemInterrupcao")).Trim
        If Not IsDBNull(L("DataHoraUltimaSincronizacao")) Then DataHoraUltimaSincronizacao = Format(CDate(L("DataHoraUltimaSincronizacao")), "dd/MM/yyyy HH:mm:ss")
        If Not IsDBNull(L("DataHoraProximaSincronizacao")) Then DataHoraProximaSincronizacao = Format(CDate(L("DataHoraProximaSincronizacao")), "dd/MM/yyyy HH:mm:ss")
        AwsIP = ValorComoTexto(L("AwsIP")).Trim
    End Sub

    ''' <summary>
    ''' The newest version of the program released in the central base (TORROREXVersaoSistema)
    ''' when it is newer than the one running, "" otherwise or when the base cannot be reached:
    ''' the login then goes on with the installed version.
    ''' </summary>
    Public Shared Function VerificaVersaoAtual(ByVal Servidor As String, ByVal Usuario As String, ByVal DataHoraUltimoLogin As String) As String
        Dim Publicada As String
        Try
            Publicada = ValorTexto(RetornaProviderDatabaseMYGASGER(Servidor, Usuario, "N"),
                                   "select top 1 Versao from TORROREXVersaoSistema with (NOLOCK) where DataHoraLiberacao <= GetDate() order by DataHoraLiberacao desc").Trim
        Catch ex As Exception
            Return ""
        End Try
        Return If(VersaoMaisNova(Publicada, Diversos.VersaoExecutavel()), Publicada, "")
    End Function

    ''' <summary>Whether the version text Candidata (1.2.3 ...) is newer than Atual.</summary>
    Friend Shared Function VersaoMaisNova(ByVal Candidata As String, ByVal Atual As String) As Boolean
        Dim V1, V2 As Version
        If Not Version.TryParse(If(Candidata, "").Trim, V1) Then Return False
        If Not Version.TryParse(If(Atual, "").Trim, V2) Then Return True
        Return V1 > V2
    End Function

#End Region

#Region "Usuários e permissões"

    ''' <summary>
    ''' Whether the login is one of the internal homologation users, listed (separated by
    ''' commas) in RFD.INI of the program's folder, [RFDMONITORSERVICES] UsuariosHomologacaoInterna.
    ''' </summary>
    Public Shared Function UsuarioHomologacaoInterna(ByVal Usuario As String) As Boolean
        Dim Lista As String = INIRead(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "RFD.INI"), "RFDMONITORSERVICES", "UsuariosHomologacaoInterna", "")
        Return LoginNaLista(Usuario, Lista)
    End Function

    Friend Shared Function LoginNaLista(ByVal Usuario As String, ByVal Lista As String) As Boolean
        Dim Login As String = If(Usuario, "").Trim.ToUpper
        If Login.Length = 0 Then Return False
        Return If(Lista, "").Split(New Char() {","c, ";"c, "|"c}, StringSplitOptions.RemoveEmptyEntries).Any(Function(U) U.Trim.ToUpper = Login)
    End Function

    ''' <summary>Whether the user may see the internal tools: USRADMIN, an administrator ("S") or an internal homologation user.</summary>
    Public Shared Function UsuarioInternoAutorizado(ByVal Usuario As String, ByVal AdminUser As String) As Boolean
        If If(Usuario, "").Trim.ToUpper = "USRADMIN" Then Return True
        If If(AdminUser, "").Trim.ToUpper = "S" Then Return True
        Return UsuarioHomologacaoInterna(Usuario)
    End Function

    ''' <summary>
    ''' The condition that limits a query to the NCM chapters the user may revise
    ''' (EFDUsuarioCapitulo): ColunaCapitulo must be one of them, unless the user has no chapter
    ''' listed. USRADMIN and an empty login see every chapter ("").
    ''' </summary>
    Public Shared Function AdicionarClausulaPermissaoCapituloUsuario(ByVal Usuario As String, ByVal ColunaCapitulo As String) As String
        Dim Login As String = If(Usuario, "").Trim
        If Login.Length = 0 OrElse Login.ToUpper = "USRADMIN" Then Return ""
        Return " AND (NOT EXISTS (select 1 from EFDUsuarioCapitulo uc with (NOLOCK) where uc.Usuario = " & aspas(Login) & ")" &
               " OR " & ColunaCapitulo & " IN (select uc.Capitulo from EFDUsuarioCapitulo uc with (NOLOCK) where uc.Usuario = " & aspas(Login) & "))"
    End Function

    ''' <summary>
    ''' The condition on the inboxes (alias e) of the revision screens for the branches of the
    ''' ELSARIA group, which are revised by the users named responsible for them
    ''' (TORROREXCaixaEntradaResponsavelRevisao): ExcluirDeOutrosResponsaveis leaves out the
    ''' ELSARIA inboxes the user is not responsible for; SomenteDoResponsavel keeps only the
    ''' inboxes the user is responsible for. USRADMIN is not limited.
    ''' </summary>
    Public Shared Function ExcluiCaixasElsariaResponsavelRevisao(ByVal Usuario As String, ByVal ExcluirDeOutrosResponsaveis As Boolean, ByVal SomenteDoResponsavel As Boolean) As String
        Dim Login As String = If(Usuario, "").Trim
        If Login.ToUpper = "USRADMIN" Then Return ""
        Dim DoUsuario As String = "exists (select 1 from TORROREXCaixaEntradaResponsavelRevisao r with (NOLOCK) where r.CaixaEntrada = e.Identificacao and r.Usuario = " & aspas(Login) & ")"
        Dim Saida As String = ""
        If ExcluirDeOutrosResponsaveis Then Saida &= " and (isnull(e.GrupoEconomico,'') <> 'ELSARIA' or " & DoUsuario & ")"
        If SomenteDoResponsavel Then Saida &= " and " & DoUsuario
        Return Saida
    End Function

    ''' <summary>
    ''' Loads the settings of an inbox of the centralizer (TORROREXCaixaEntrada, with OrigemCliente
    ''' of its centralizer) into the ByRef arguments and tells whether it may be used: False when
    ''' it is not found or its status is not A (active) — on a history server (EstaServidorHistorico
    ''' "S") an inactive inbox of a closed exercise may still be read. With MostrarMensagem the
    ''' reason of a refusal is shown; Mensagem receives it.
    ''' </summary>
    Public Shared Function VerificaBloqueioPermissoes(ByVal ConnectionStringMYGASGER As String, ByVal IDCentralizador As String, ByVal CaixaEntrada As String,
                                                      ByVal MostrarMensagem As Boolean,
                                                      ByRef BAK As String, ByRef PRD As String, ByRef INTE As String, ByRef GCD As String, ByRef SPK As String,
                                                      ByRef OrigemCliente As String, ByRef TSPED As String, ByRef WSProducaoPRD As String, ByRef INTENativ As String,
                                                      ByRef NFCSAT As String, ByRef INV As String, ByRef TipoClienteGestaoEmalote As String,
                                                      ByRef DataInicioEnvioXML As String, ByRef DataInicioEnvioECF As String, ByRef DataInicioEnvioNFCSAT As String,
                                                      ByVal EstaServidorHistorico As String, Optional ByRef Mensagem As String = "") As Boolean
        BAK = "" : PRD = "" : INTE = "" : GCD = "" : SPK = "" : OrigemCliente = "" : TSPED = "" : WSProducaoPRD = "" : INTENativ = ""
        NFCSAT = "" : INV = "" : TipoClienteGestaoEmalote = "" : DataInicioEnvioXML = "" : DataInicioEnvioECF = "" : DataInicioEnvioNFCSAT = ""
        Mensagem = ""
        Dim SQL As String = "select Status = isnull(e.Status,''), BAK = isnull(e.BAK,'N'), PRD = isnull(e.PRD,'N'), INTE = isnull(e.INTE,'N'), GCD = isnull(e.GCD,'N'),"
        SQL &= " SPK = isnull(e.SPK,'N'), OrigemCliente = isnull(c.OrigemCliente,''), TSPED = isnull(e.TSPED,'N'), WSProducaoPRD = isnull(e.WSProducaoPRD,'N'),"
        SQL &= " INTENativ = isnull(e.INTENativ,'N'), NFCSAT = isnull(e.NFCSAT,'N'), INV = isnull(e.INV,'N'), TipoClienteGestaoEmalote = isnull(e.TipoClienteGestaoEmalote,''),"
        SQL &= " e.DataInicioEnvioXML, e.DataInicioEnvioECF, e.DataInicioEnvioNFCSAT"
        SQL &= " from TORROREXCaixaEntrada e with (NOLOCK)"
        SQL &= " left join TORROREXCentralizador c with (NOLOCK) on c.Identificacao = e.Centralizador"
        SQL &= " where e.Centralizador = ?"
        SQL &= " and e.Identificacao = ?"
        Dim Tabela As DataTable = ConsultaTabela(ConnectionStringMYGASGER, SQL, If(IDCentralizador, "").Trim, If(CaixaEntrada, "").Trim)
        If Tabela.Rows.Count = 0 Then
            Mensagem = "Caixa de Entrada " & CaixaEntrada & " Não Encontrada no Centralizador " & IDCentralizador
        Else
            Dim L As DataRow = Tabela.Rows(0)
            BAK = ValorComoTexto(L("BAK")).Trim : PRD = ValorComoTexto(L("PRD")).Trim : INTE = ValorComoTexto(L("INTE")).Trim
            GCD = ValorComoTexto(L("GCD")).Trim : SPK = ValorComoTexto(L("SPK")).Trim : OrigemCliente = ValorComoTexto(L("OrigemCliente")).Trim
            TSPED = ValorComoTexto(L("TSPED")).Trim : WSProducaoPRD = ValorComoTexto(L("WSProducaoPRD")).Trim : INTENativ = ValorComoTexto(L("INTENativ")).Trim
            NFCSAT = ValorComoTexto(L("NFCSAT")).Trim : INV = ValorComoTexto(L("INV")).Trim : TipoClienteGestaoEmalote = ValorComoTexto(L("TipoClienteGestaoEmalote")).Trim
            DataInicioEnvioXML = DataTextoBR(L("DataInicioEnvioXML"))
            DataInicioEnvioECF = DataTextoBR(L("DataInicioEnvioECF"))
            DataInicioEnvioNFCSAT = DataTextoBR(L("DataInicioEnvioNFCSAT"))
            If ValorComoTexto(L("Status")).Trim <> "A" AndAlso If(EstaServidorHistorico, "").Trim.ToUpper <> "S" Then
                Mensagem = "Caixa de Entrada " & CaixaEntrada & " Não Está Ativa"
            End If
        End If
        If Mensagem.Length = 0 Then Return True
        If MostrarMensagem Then MsgBox(Mensagem, MsgBoxStyle.Exclamation, "MENSAGEM")
        Return False
    End Function

    Private Shared Function DataTextoBR(ByVal Valor As Object) As String
        Dim Data As Date
        If Not LeDataDoValor(Valor, Data) Then Return ""
        Return Data.ToString("dd/MM/yyyy", CultureInfo.InvariantCulture)
    End Function

#End Region

#Region "Grupos econômicos e bases filhas"

    ''' <summary>Whether the inbox belongs to the DORMENIA economic group (GrupoEconomico of TORROREXCaixaEntrada).</summary>
    Public Shared Function VerificaCaixaEntradaDormenia(ByVal ConnectionStringMYGASGER As String, ByVal CaixaEntrada As String) As Boolean
        Return RecuperaGrupoEconomicoDaCaixa(ConnectionStringMYGASGER, CaixaEntrada).ToUpper = "DORMENIA"
    End Function

    ''' <summary>The economic group of the inbox (GrupoEconomico of TORROREXCaixaEntrada), "" when it has none.</summary>
    Public Shared Sub RecuperaGrupoEconomico(ByVal ConnectionString As String, ByVal CaixaEntrada As String, ByRef GrupoEconomico As String)
        GrupoEconomico = RecuperaGrupoEconomicoDaCaixa(ConnectionString, CaixaEntrada)
    End Sub

    Private Shared Function RecuperaGrupoEconomicoDaCaixa(ByVal ConnectionString As String, ByVal CaixaEntrada As String) As String
        Return ValorTexto(ConnectionString, "select GrupoEconomico = isnull(GrupoEconomico,'') from TORROREXCaixaEntrada with (NOLOCK) where Identificacao = ?",
                          If(CaixaEntrada, "").Trim).Trim
    End Function

    ''' <summary>
    ''' The centralizers of the RENRIREX network (TORROREXCentralizador whose name holds
    ''' RENRIREX), separated by commas, each between quotes when ComAspas is "S"; a list box or
    ''' combo given receives them one per item.
    ''' </summary>
    Public Shared Function LstCentralizadoresRenrirex(ByVal ComAspas As String, ByVal Lista As Object, ByVal ConnectionStringMYGASGER As String) As String
        Dim Tabela As DataTable = ConsultaTabela(ConnectionStringMYGASGER,
                                                 "select Identificacao from TORROREXCentralizador with (NOLOCK) where upper(isnull(Nome,'')) like ? and isnull(TipoRegistro,'C') = 'C' order by Identificacao",
                                                 "%RENRIREX%")
        Return ListaDeIdentificacoes(Tabela, ComAspas, Lista)
    End Function

    ''' <summary>The active inboxes of the DORMENIA group that belong to the RENRIREX centralizers, separated by commas.</summary>
    Public Shared Function LstCaixaEntradaDORMENIAFilhosRenrirex(ByVal ConnectionStringMYGASGER As String) As String
        Return ListaCaixasDormenia(ConnectionStringMYGASGER, True)
    End Function

    ''' <summary>
    ''' The active inboxes of the DORMENIA group outside the RENRIREX centralizers (the MIXTER
    ''' stores), separated by commas. Without a connection string, the central base the program
    ''' logged in (Diversos.ConnectionStringDB2) is read.
    ''' </summary>
    Public Shared Function LstCaixaEntradaDORMENIAFilhosMixter(Optional ByVal ConnectionStringMYGASGER As String = "") As String
        Dim Conexao As String = If(String.IsNullOrEmpty(ConnectionStringMYGASGER), Diversos.ConnectionStringDB2, ConnectionStringMYGASGER)
        Return ListaCaixasDormenia(Conexao, False)
    End Function

    Private Shared Function ListaCaixasDormenia(ByVal ConnectionStringMYGASGER As String, ByVal DaRedeRenrirex As Boolean) As String
        Dim SQL As String = "select e.Identificacao from TORROREXCaixaEntrada e with (NOLOCK)"
        SQL &= " left join TORROREXCentralizador c with (NOLOCK) on c.Identificacao = e.Centralizador"
        SQL &= " where upper(isnull(e.GrupoEconomico,'')) = 'DORMENIA'"
        SQL &= " and e.Status = 'A'"
        SQL &= If(DaRedeRenrirex, " and upper(isnull(c.Nome,'')) like ?", " and upper(isnull(c.Nome,'')) not like ?")
        SQL &= " order by e.Identificacao"
        Return ListaDeIdentificacoes(ConsultaTabela(ConnectionStringMYGASGER, SQL, "%RENRIREX%"), "N", Nothing)
    End Function

    Friend Shared Function ListaDeIdentificacoes(ByVal Tabela As DataTable, ByVal ComAspas As String, ByVal Lista As Object) As String
        Dim Itens As New List(Of String)
        For Each L As DataRow In Tabela.Rows
            Itens.Add(ValorComoTexto(L(0)).Trim)
        Next
        If TypeOf Lista Is ListBox Then
            DirectCast(Lista, ListBox).Items.Clear()
            DirectCast(Lista, ListBox).Items.AddRange(Itens.ToArray)
        ElseIf TypeOf Lista Is ComboBox Then
            DirectCast(Lista, ComboBox).Items.Clear()
            DirectCast(Lista, ComboBox).Items.AddRange(Itens.ToArray)
        End If
        If If(ComAspas, "").Trim.ToUpper = "S" Then Return String.Join(",", Itens.Select(Function(I) aspas(I)))
        Return String.Join(",", Itens)
    End Function

    ' The bases tables: the callers read "TabelaBasesSPED" with CaixaEntrada, Nome, Centralizador,
    ' NomeDatabaseSPED, IPServidorSPED, ServidorLocalRemoto and ConnectionStringBaseFilha.

    Private Const ColunasBasesSPED As String = "CaixaEntrada = e.Identificacao, Nome = isnull(e.Nome,''), e.Centralizador," &
                                               " NomeDatabaseSPED = isnull(e.NomeDatabaseSPED,''), IPServidorSPED = isnull(e.IPServidorSPED,'')," &
                                               " ServidorLocalRemoto = isnull(c.ServidorLocalRemoto,'')"
    Private Const OrigemBasesSPED As String = " from TORROREXCaixaEntrada e with (NOLOCK) left join TORROREXCentralizador c with (NOLOCK) on c.Identificacao = e.Centralizador"

    ''' <summary>Puts the rows into the DataSet as table TabelaBasesSPED (replacing one there), with the connection string of each base.</summary>
    Private Shared Sub GuardaTabelaBasesSPED(ByVal Dados As DataSet, ByVal Tabela As DataTable)
        Tabela.TableName = "TabelaBasesSPED"
        CompletaConnectionStringBaseFilha(Tabela)
        If Dados.Tables.Contains("TabelaBasesSPED") Then Dados.Tables.Remove("TabelaBasesSPED")
        Dados.Tables.Add(Tabela)
    End Sub

    Friend Shared Sub CompletaConnectionStringBaseFilha(ByVal Tabela As DataTable)
        If Not Tabela.Columns.Contains("ConnectionStringBaseFilha") Then Tabela.Columns.Add("ConnectionStringBaseFilha", GetType(String))
        For Each L As DataRow In Tabela.Rows
            L("ConnectionStringBaseFilha") = RetornaProviderDatabaseGenericoNoProvedor(ValorComoTexto(L("IPServidorSPED")), ValorComoTexto(L("NomeDatabaseSPED")), "")
        Next
    End Sub

    ''' <summary>The bases of the inboxes listed (a list of SQL literals, as the callers build it with aspas).</summary>
    Public Shared Sub PopulaTabelaBasesDormenia(ByVal ConnectionStringMYGASGER As String, ByVal ListaCaixasEntrada As String, ByRef Dados As DataSet)
        If Dados Is Nothing Then Dados = New DataSet
        Dim Caixas As String() = If(ListaCaixasEntrada, "").Split(","c).Select(Function(C) SemAspasSQL(C)).Where(Function(C) C.Length <> 0).ToArray
        Dim SQL As String = "select " & ColunasBasesSPED & OrigemBasesSPED & " where e.Status = 'A'"
        If Caixas.Length = 0 Then
            SQL &= " and 1 = 0"
        Else
            SQL &= " and e.Identificacao in (" & String.Join(",", Caixas.Select(Function(C) "?")) & ")"
        End If
        SQL &= " order by e.Nome"
        GuardaTabelaBasesSPED(Dados, ConsultaTabela(ConnectionStringMYGASGER, SQL, Caixas.Cast(Of Object).ToArray))
    End Sub

    ''' <summary>
    ''' The bases of the inboxes that share the product base of the mandatory inbox (or the
    ''' mandatory inbox itself): every active inbox whose CaixaEntradaBaseRelacionaProduto is
    ''' that base. UltimaSincronizacao keeps the caller's value unless the mandatory inbox records
    ''' one (DataHoraUltimaSincronizacao); DataHoraInicialTrabalho is the server's clock.
    ''' </summary>
    Public Shared Sub PopulaTabelaBasesSPEDFilhas(ByVal ConnectionStringMYGASGER As String, ByVal CaixaEntradaMandatoria As String, ByVal CaixaEntradaBaseRelacionaProduto As String,
                                                  ByRef Dados As DataSet, ByRef UltimaSincronizacao As Date, ByRef DataHoraInicialTrabalho As Date)
        PopulaBasesFilhas(ConnectionStringMYGASGER, CaixaEntradaMandatoria, CaixaEntradaBaseRelacionaProduto, Dados, UltimaSincronizacao, DataHoraInicialTrabalho, "", "")
    End Sub

    ''' <summary>As PopulaTabelaBasesSPEDFilhas; the rows bring the inbox name for the callers' lists.</summary>
    Public Shared Sub PopulaTabelaBasesSPEDFilhasComNome(ByVal ConnectionStringMYGASGER As String, ByVal CaixaEntrada As String, ByVal CaixaEntradaBaseRelacionaProduto As String,
                                                         ByRef Dados As DataSet, ByRef UltimaSincronizacao As Date, ByRef DataHoraInicialTrabalho As Date)
        PopulaBasesFilhas(ConnectionStringMYGASGER, CaixaEntrada, CaixaEntradaBaseRelacionaProduto, Dados, UltimaSincronizacao, DataHoraInicialTrabalho, "", "")
    End Sub

    ''' <summary>The bases of every active inbox of the economic group (the service notes are synchronised across the whole group).</summary>
    Public Shared Sub PopulaTabelaBasesSPEDFilhasNotaServico(ByVal ConnectionStringMYGASGER As String, ByVal CaixaEntradaMandatoria As String, ByVal CaixaEntradaBaseRelacionaProduto As String,
                                                             ByRef Dados As DataSet, ByRef UltimaSincronizacao As Date, ByRef DataHoraInicialTrabalho As Date,
                                                             ByVal GrupoEconomico As String)
        PopulaBasesFilhas(ConnectionStringMYGASGER, CaixaEntradaMandatoria, CaixaEntradaBaseRelacionaProduto, Dados, UltimaSincronizacao, DataHoraInicialTrabalho, GrupoEconomico, "")
    End Sub

    ''' <summary>
    ''' As PopulaTabelaBasesSPEDFilhas, limited to the centralizers the user may use
    ''' (TORROREXUsuariosAdminCentralizadores; USRADMIN uses all). UltimaSincronizacaoPadrao is the
    ''' date kept when the inbox records none.
    ''' </summary>
    Public Shared Sub PopulaTabelaCentralizadoresBasesFilhas(ByVal ConnectionStringMYGASGER As String, ByVal CaixaEntrada As String, ByVal CaixaEntradaBaseRelacionaProduto As String,
                                                             ByRef Dados As DataSet, ByVal UltimaSincronizacaoPadrao As String, ByRef DataHoraInicialTrabalho As Date,
                                                             ByVal UsuarioLogin As String)
        Dim Ultima As Date
        If Not LeDataDoValor(UltimaSincronizacaoPadrao, Ultima) Then Ultima = Date.MinValue
        PopulaBasesFilhas(ConnectionStringMYGASGER, CaixaEntrada, CaixaEntradaBaseRelacionaProduto, Dados, Ultima, DataHoraInicialTrabalho, "", UsuarioLogin)
    End Sub

    Private Shared Sub PopulaBasesFilhas(ByVal ConnectionStringMYGASGER As String, ByVal CaixaEntrada As String, ByVal CaixaEntradaBaseRelacionaProduto As String,
                                         ByRef Dados As DataSet, ByRef UltimaSincronizacao As Date, ByRef DataHoraInicialTrabalho As Date,
                                         ByVal GrupoEconomico As String, ByVal UsuarioLogin As String)
        If Dados Is Nothing Then Dados = New DataSet
        Dim Base As String = If(CaixaEntradaBaseRelacionaProduto, "").Trim
        If Base.Length = 0 Then Base = If(CaixaEntrada, "").Trim
        Dim Parametros As New List(Of Object)
        Dim SQL As String = "select " & ColunasBasesSPED & OrigemBasesSPED & " where e.Status = 'A'"
        If If(GrupoEconomico, "").Trim.Length <> 0 Then
            SQL &= " and e.GrupoEconomico = ?"
            Parametros.Add(GrupoEconomico.Trim)
        Else
            SQL &= " and (e.Identificacao = ? or e.CaixaEntradaBaseRelacionaProduto = ?)"
            Parametros.Add(Base)
            Parametros.Add(Base)
        End If
        If If(UsuarioLogin, "").Trim.Length <> 0 AndAlso UsuarioLogin.Trim.ToUpper <> "USRADMIN" Then
            SQL &= " and exists (select 1 from TORROREXUsuariosAdminCentralizadores a with (NOLOCK) where a.Centralizador = e.Centralizador and a.CPF = ?)"
            Parametros.Add(UsuarioLogin.Trim)
        End If
        SQL &= " order by e.Nome"
        GuardaTabelaBasesSPED(Dados, ConsultaTabela(ConnectionStringMYGASGER, SQL, Parametros.ToArray))

        Dim Controle As DataTable = ConsultaTabela(ConnectionStringMYGASGER,
                                                   "select Agora = GetDate(), Ultima = (select DataHoraUltimaSincronizacao from TORROREXCaixaEntrada with (NOLOCK) where Identificacao = ?)",
                                                   If(CaixaEntrada, "").Trim)
        If Controle.Rows.Count <> 0 Then
            DataHoraInicialTrabalho = CDate(Controle.Rows(0)("Agora"))
            If Not IsDBNull(Controle.Rows(0)("Ultima")) Then UltimaSincronizacao = CDate(Controle.Rows(0)("Ultima"))
        End If
    End Sub

    ''' <summary>
    ''' The other active inboxes of the economic group (the inbox itself left out, whether the
    ''' caller hands it over plain or as a SQL literal), with their SPED bases, for the
    ''' synchronisations across the group.
    ''' </summary>
    Public Shared Sub PopulaTabelaBasesGrupoEconomico(ByVal ConnectionStringMYGASGER As String, ByVal CaixaEntrada As String, ByVal GrupoEconomico As String, ByRef Tabela As DataTable)
        Dim SQL As String = "select Identificacao = e.Identificacao, " & ColunasBasesSPED & OrigemBasesSPED
        SQL &= " where e.Status = 'A' and e.GrupoEconomico = ? and e.Identificacao <> ? order by e.Nome"
        PreencheTabela(Tabela, ConsultaTabela(ConnectionStringMYGASGER, SQL, If(GrupoEconomico, "").Trim, SemAspasSQL(CaixaEntrada)))
    End Sub

    ''' <summary>As PopulaTabelaBasesGrupoEconomico, read in the centralizer's own base for the REINF events (Identificacao, Nome).</summary>
    Public Shared Sub PopulaTabelaBasesGrupoEconomicoREINF(ByVal ConnectionStringCentralizador As String, ByVal CaixaEntrada As String, ByVal GrupoEconomico As String, ByRef Tabela As DataTable)
        Dim SQL As String = "select e.Identificacao, Nome = isnull(e.Nome,''), e.Centralizador from TORROREXCaixaEntrada e with (NOLOCK)"
        SQL &= " where e.Status = 'A' and e.GrupoEconomico = ? and e.Identificacao <> ? order by e.Nome"
        PreencheTabela(Tabela, ConsultaTabela(ConnectionStringCentralizador, SQL, If(GrupoEconomico, "").Trim, SemAspasSQL(CaixaEntrada)))
    End Sub

    ''' <summary>The rows go into the caller's table (created when Nothing), which keeps its name.</summary>
    Private Shared Sub PreencheTabela(ByRef Destino As DataTable, ByVal Origem As DataTable)
        If Destino Is Nothing Then Destino = New DataTable("TabelaBasesSPED")
        Destino.Clear()
        Destino.Merge(Origem, False, MissingSchemaAction.Add)
    End Sub

#End Region

#Region "Replicação de tabelas"

    ''' <summary>
    ''' Brings the rows of a copy (TabelaOrigem, filled by ScriptAntes from TabelaModelo) into
    ''' TabelaDestino by its primary key, as one batch: ScriptAntes, a MERGE that updates the
    ''' rows found (all columns of TabelaModelo except the key and ColunasSemUpdate) and inserts
    ''' the others (except ColunasSemInsert), then ScriptDepois. Condicao, when given, limits the
    ''' rows taken from the copy; ExcluirAusentes also deletes the destination rows the copy does
    ''' not have. The key comes from the destination table's primary key.
    ''' </summary>
    Public Shared Sub MergeTabelasComPK(ByVal ConnectionString As String, ByVal TabelaModelo As String, ByVal TabelaOrigem As String, ByVal TabelaDestino As String,
                                        ByVal ColunasSemUpdate As String, ByVal ColunasSemInsert As String, ByVal Condicao As String,
                                        ByVal ScriptAntes As String, ByVal ScriptDepois As String, ByVal ExcluirAusentes As Boolean)
        Using Conexao As New OleDbConnection(ConnectionString)
            Conexao.Open()
            Using Comando As New OleDbCommand("", Conexao)
                Comando.CommandTimeout = 0
                Comando.CommandText = "select k.COLUMN_NAME from INFORMATION_SCHEMA.TABLE_CONSTRAINTS t" &
                                      " join INFORMATION_SCHEMA.KEY_COLUMN_USAGE k on k.CONSTRAINT_NAME = t.CONSTRAINT_NAME and k.TABLE_NAME = t.TABLE_NAME and k.TABLE_SCHEMA = t.TABLE_SCHEMA" &
                                      " where t.CONSTRAINT_TYPE = 'PRIMARY KEY' and t.TABLE_NAME = ? order by k.ORDINAL_POSITION"
                AdicionaParametrosOleDb(Comando, {NomeSimplesTabela(TabelaDestino)})
                Dim Chave As New List(Of String)
                Using Leitor As OleDbDataReader = Comando.ExecuteReader()
                    While Leitor.Read()
                        Chave.Add(CStr(Leitor(0)))
                    End While
                End Using
                If Chave.Count = 0 Then Throw New Exception("Tabela " & TabelaDestino & " Sem Chave Primária.")

                Comando.Parameters.Clear()
                Comando.CommandText = "select top 0 * from " & TabelaModelo
                Dim Colunas As New List(Of String)
                Using Leitor As OleDbDataReader = Comando.ExecuteReader(CommandBehavior.SchemaOnly)
                    For I As Integer = 0 To Leitor.FieldCount - 1
                        Colunas.Add(Leitor.GetName(I))
                    Next
                End Using

                Comando.CommandText = If(ScriptAntes, "") & vbCrLf &
                                      MontaMergeComPK(TabelaOrigem, TabelaDestino, Chave, Colunas, ColunasSemUpdate, ColunasSemInsert, Condicao, ExcluirAusentes) & vbCrLf &
                                      If(ScriptDepois, "")
                Comando.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ''' <summary>The MERGE statement of MergeTabelasComPK (see there).</summary>
    Friend Shared Function MontaMergeComPK(ByVal TabelaOrigem As String, ByVal TabelaDestino As String, ByVal Chave As IList(Of String), ByVal Colunas As IList(Of String),
                                           ByVal ColunasSemUpdate As String, ByVal ColunasSemInsert As String, ByVal Condicao As String, ByVal ExcluirAusentes As Boolean) As String
        Dim SemUpdate As String() = ListaDeColunas(ColunasSemUpdate)
        Dim SemInsert As String() = ListaDeColunas(ColunasSemInsert)
        Dim EhChave As Func(Of String, Boolean) = Function(C) Chave.Any(Function(K) String.Equals(K, C, StringComparison.OrdinalIgnoreCase))
        Dim Atualizadas = Colunas.Where(Function(C) Not EhChave(C) AndAlso Not SemUpdate.Contains(C.ToUpper)).ToList
        Dim Inseridas = Colunas.Where(Function(C) Not SemInsert.Contains(C.ToUpper)).ToList
        Dim Origem As String = If(If(Condicao, "").Trim.Length = 0, TabelaOrigem, "(select * from " & TabelaOrigem & " where " & Condicao.Trim & ")")
        Dim S As New StringBuilder
        S.Append("MERGE " & TabelaDestino & " AS d USING " & Origem & " AS o ON ")
        S.Append(String.Join(" AND ", Chave.Select(Function(K) "d.[" & K & "] = o.[" & K & "]")))
        If Atualizadas.Count <> 0 Then
            S.Append(" WHEN MATCHED THEN UPDATE SET " & String.Join(", ", Atualizadas.Select(Function(C) "d.[" & C & "] = o.[" & C & "]")))
        End If
        S.Append(" WHEN NOT MATCHED BY TARGET THEN INSERT (" & String.Join(", ", Inseridas.Select(Function(C) "[" & C & "]")) & ")")
        S.Append(" VALUES (" & String.Join(", ", Inseridas.Select(Function(C) "o.[" & C & "]")) & ")")
        If ExcluirAusentes Then S.Append(" WHEN NOT MATCHED BY SOURCE THEN DELETE")
        S.Append(";")
        Return S.ToString
    End Function

    Private Shared Function ListaDeColunas(ByVal Texto As String) As String()
        Return If(Texto, "").Split(New Char() {","c, ";"c}, StringSplitOptions.RemoveEmptyEntries).Select(Function(C) C.Trim.Trim("["c, "]"c).ToUpper).ToArray
    End Function

    ''' <summary>The table name without database, schema and brackets: [RFDCAT].[dbo].[X] gives X.</summary>
    Friend Shared Function NomeSimplesTabela(ByVal Tabela As String) As String
        Dim Partes As String() = If(Tabela, "").Split("."c)
        Return Partes(Partes.Length - 1).Trim.Trim("["c, "]"c)
    End Function

#End Region

End Class
