''' <summary>
''' Serves one request of the ValdaNoSolicitacoes queue on its own thread; ValdaNoStart makes one
''' instance per request and starts the ThreadProc that fits its task. While it runs, the request
''' is at status 2 (em andamento) and one thread of the pool (QtdeEstoqueTreadsNoPool) is taken;
''' it ends at status 4 (sucesso) or 3 (com erro), with the message in MsgErro, and gives the
''' thread back. Every step is written to the LogOperacao of the day.
''' </summary>
Public Class ValdaNoMotor

    Private Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes
    Private IDSolicitacao As String

    ''' <summary>The request row as ValdaNoStart read it (ValdaNoSolicitacoes plus the names of the
    ''' centralizer and of the inbox).</summary>
    Public RowSolicitacao As DataRow

    ''' <summary>Central server of VALDANO.INI (ServidorCelera); the database-creation tasks create
    ''' the base on it when the request names no server of its own.</summary>
    Public ServidorTaldaToGer As String = ""

    ''' <summary>The federal file is written block by block in the order of the layout.</summary>
    Private Shared ReadOnly BlocosPVAFederal() As String = {"0", "A", "C", "D", "F", "M", "P", "1", "9"}

    ''' <summary>Template bases restored under the new name by the database-creation tasks, and the
    ''' name of the NF-e base of a centralizer.</summary>
    Private Const DatabaseTemplateCentralizador As String = "TEMPLATE_CENTRALIZADOR"
    Private Const DatabaseTemplateNfe As String = "TEMPLATE_RFDNFE"
    Private Const PrefixoDatabaseNfe As String = "RFDNFE_"

    Public Sub New(ByVal IDSolicitacao As String)
        Me.IDSolicitacao = IDSolicitacao
    End Sub

    ''' <summary>PVA_FEDERAL: writes the EFD-Contribuições file of the request into
    ''' PathGeracaoArquivoPVAFederal. PVA_SEFAZ has no generator in this service and ends with an
    ''' error that says so.</summary>
    Public Sub ThreadProcNaClassePVA()
        Executar(AddressOf ProcessarPVA)
    End Sub

    ''' <summary>IncluirProdutoLote: applies the products buffered for the request to the SPED
    ''' bases they belong to.</summary>
    Public Sub ThreadProcNaClasseCadProduto()
        Executar(AddressOf ProcessarCadProduto)
    End Sub

    ''' <summary>CriarDBCentralizador, CriarDBNfe and SetupCaixaEntrada (TORROREXCriarDB2).</summary>
    Public Sub ThreadProcNaClasseCriarDB()
        Executar(AddressOf ProcessarCriarDB)
    End Sub

    Private Sub Executar(ByVal Tarefa As Func(Of String))
        System.Threading.Interlocked.Decrement(QtdeEstoqueTreadsNoPool)
        Try
            Funcoes.NovaGravaLogOperacao("", "", "", "IDSolicitacao = " & IDSolicitacao & " - Tarefa " & Campo("Tarefa") & " - Iniciando ...")
            Try
                AtualizarStatus("2", "")
                Dim Mensagem As String = Tarefa()
                AtualizarStatus("4", Mensagem)
                Funcoes.NovaGravaLogOperacao("", "", "", "IDSolicitacao = " & IDSolicitacao & " - Concluido com Sucesso! " & Mensagem)
            Catch ex As Exception
                Funcoes.NovaGravaLogOperacao("", "", "", "IDSolicitacao = " & IDSolicitacao & " - ERRO: " & ex.Message)
                Try
                    AtualizarStatus("3", ex.Message)
                Catch exStatus As Exception
                    Funcoes.NovaGravaLogOperacao("", "", "", "IDSolicitacao = " & IDSolicitacao & " - ERRO ao Gravar o Status 3: " & exStatus.Message)
                End Try
            End Try
        Finally
            System.Threading.Interlocked.Increment(QtdeEstoqueTreadsNoPool)
        End Try
    End Sub

    Private Function ProcessarPVA() As String
        If Campo("Tarefa").ToUpper <> "PVA_FEDERAL" Then
            Throw New Exception("Tarefa " & Campo("Tarefa") & ": este servidor gera somente o arquivo da EFD-Contribuições (PVA_FEDERAL)")
        End If

        Dim CaixaEntrada As String = Campo("CaixaEntrada")
        Dim Ano As String = Campo("Ano")
        Dim Mes As String = Campo("Mes")
        Dim NomeArquivo As String = "EFDContribuicoes_" & CaixaEntrada & "_" & Ano & Mes & "_" & IDSolicitacao & ".txt"
        If Not System.IO.Directory.Exists(PathGeracaoArquivoPVAFederal) Then
            System.IO.Directory.CreateDirectory(PathGeracaoArquivoPVAFederal)
        End If

        Dim Gerador As New ValdaNoGerarTXTFederal(False)
        Dim TotalRegistros As Long = 0
        For Each Bloco As String In BlocosPVAFederal
            Dim MsgErro As String = ""
            Funcoes.NovaGravaLogOperacao("", "", "", "IDSolicitacao = " & IDSolicitacao & " - Gerando o Bloco " & Bloco & " ...")
            ' The request keeps the TIPO_ESCRIT of the screen in TipoRemessa.
            If Not Gerador.GeraLinhasBloco(Campo("ServidorLocalRemoto"), Campo("ConnectionStringSPED"), NomeArquivo, CaixaEntrada,
                                           Ano, Mes, Bloco, TotalRegistros, MsgErro, Campo("TipoRemessa"), Campo("IND_SIT_ESP"),
                                           Campo("NUM_REC_ANTERIOR"), Campo("CODVER"), Campo("NOME"), Campo("CPF"), Campo("CRC"),
                                           Campo("CNPJ"), Campo("CEP"), Campo("ENDERECO"), Campo("NUM"), Campo("COMPL"),
                                           Campo("BAIRRO"), Campo("FONE"), Campo("FAX"), Campo("EMAIL"), Campo("LimparCOD_CTA"),
                                           Campo("COD_MUN"), False) Then
                Throw New Exception("Bloco " & Bloco & " - " & MsgErro)
            End If
        Next
        Return "Arquivo Gerado: " & PathGeracaoArquivoPVAFederal & "\" & NomeArquivo & " (" & TotalRegistros & " registros)"
    End Function

    Private Function ProcessarCadProduto() As String
        ' The same grouping as the revision of the asynchronous inclusions, for this request.
        Dim SQL As String = "select NomeDatabaseSPED, IPServidorSPED, UF = max(UF) from RFDCaixaEntrada e with (NOLOCK)"
        SQL &= " where exists (select 1 from EFDBufferRevisaoProdutos with (NOLOCK)"
        SQL &= " where EFDBufferRevisaoProdutos.IDSolicitacao = ?"
        SQL &= " and EFDBufferRevisaoProdutos.NomeBuffer = e.NomeBuffer)"
        SQL &= " group by NomeDatabaseSPED, IPServidorSPED"
        Dim Databases As DataTable = Consultar(ConnectionStringDB2, SQL, IDSolicitacao)

        Dim Revisar As New RevisarRFDWSIncluirProdutosAsinc
        For Each Database As DataRow In Databases.Rows
            Dim NomeDatabaseSPED As String = Database("NomeDatabaseSPED").ToString.Trim
            Funcoes.NovaGravaLogOperacao("", "", "", "IDSolicitacao = " & IDSolicitacao & " - Processando Database: " & NomeDatabaseSPED)
            Revisar.Processar(NomeDatabaseSPED, Database("IPServidorSPED").ToString.Trim, Database("UF").ToString.Trim, IDSolicitacao)
        Next
        Return "Produtos Processados em " & Databases.Rows.Count & " Database(s)"
    End Function

    Private Function ProcessarCriarDB() As String
        Dim Tarefa As String = Campo("Tarefa")
        Dim Centralizador As String = Campo("Centralizador")
        Dim CriarDB As New TORROREXCriarDB2

        If Tarefa.ToUpper = "SetupCaixaEntrada".ToUpper Then
            CriarDB.SetupCaixaEntrada(Centralizador, Campo("CaixaEntrada"), IDSolicitacao)
            Return "Caixa de Entrada " & Campo("CaixaEntrada") & " Configurada"
        End If

        Dim Servidor As String = Campo("ServidorLocalRemoto")
        If Servidor.Length = 0 Then Servidor = ServidorTaldaToGer.Trim
        Dim NomeDatabase As String = Centralizador
        Dim DatabaseTemplate As String = DatabaseTemplateCentralizador
        If Tarefa.ToUpper = "CriarDBNfe".ToUpper Then
            NomeDatabase = PrefixoDatabaseNfe & Centralizador
            DatabaseTemplate = DatabaseTemplateNfe
        End If

        CriarDB.CriarDatabaseNoServidor(IDSolicitacao, DatabaseTemplate,
                                        Funcoes.RetornaProviderDatabaseGenericoNoProvedor(Servidor, "master", "Robo ValdaNo"),
                                        CriarDB.SP3_RetornaPathServidor(Servidor, "MDF"), CriarDB.SP3_RetornaPathServidor(Servidor, "LDF"),
                                        Servidor, NomeDatabase)
        CriarDB.SincronizaSetupRFDNFE(Funcoes.RetornaProviderDatabaseGenericoNoProvedor(Servidor, NomeDatabase, "Robo ValdaNo"), Tarefa)
        Return "Database " & NomeDatabase & " Criado no Servidor " & Servidor
    End Function

    ''' <summary>A column of the request, trimmed ("" when null).</summary>
    Private Function Campo(ByVal Nome As String) As String
        Return RowSolicitacao(Nome).ToString.Trim
    End Function

    ''' <summary>Status, its time and the message of the request, in the central base.</summary>
    Private Sub AtualizarStatus(ByVal Status As String, ByVal Mensagem As String)
        Dim Conexao As New System.Data.OleDb.OleDbConnection(ConnectionStringDB2)
        Dim Comando As New System.Data.OleDb.OleDbCommand("update ValdaNoSolicitacoes set Status = ?, DataHoraStatus = getdate(), MsgErro = ? where IDSolicitacao = ?", Conexao)
        Comando.Parameters.AddWithValue("Status", Status)
        Comando.Parameters.AddWithValue("MsgErro", Mensagem)
        Comando.Parameters.AddWithValue("IDSolicitacao", IDSolicitacao)
        Try
            Conexao.Open()
            Comando.ExecuteNonQuery()
        Finally
            If Conexao.State = ConnectionState.Open Then Conexao.Close()
        End Try
    End Sub

    Private Function Consultar(ByVal ConnectionString As String, ByVal SQL As String, ByVal ParamArray Valores() As Object) As DataTable
        Dim Tabela As New DataTable("Tabela")
        Dim Conexao As New System.Data.OleDb.OleDbConnection(ConnectionString)
        Dim Comando As New System.Data.OleDb.OleDbCommand(SQL, Conexao)
        Comando.CommandTimeout = 0
        For i As Integer = 0 To Valores.Length - 1
            Comando.Parameters.AddWithValue("@p" & i, Valores(i))
        Next
        Try
            Conexao.Open()
            Dim Adaptador As New System.Data.OleDb.OleDbDataAdapter(Comando)
            Adaptador.Fill(Tabela)
        Finally
            If Conexao.State = ConnectionState.Open Then Conexao.Close()
        End Try
        Return Tabela
    End Function

End Class
