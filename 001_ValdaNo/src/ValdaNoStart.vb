' Runs a polling service that claims pending requests from the ValdaNoSolicitacoes table and hands
' each one to a ValdaNoMotor running on its own thread. Main fixes the pt-BR culture and reads the
' VALDANO.INI switches into module fields. It writes the switches back to the file and logs them,
' then blocks in AtendeSolicitacoes. AtendeSolicitacoes uses those fields on every pass to build
' its query. Each pass reports a heartbeat through AtualizaValdaNoMonitor, using the connection
' string it stores in the shared ConnectionStringDB2, which
' ExecutarRevisaoRFDWSIncluirProdutosAsinc also relies on.
Imports System.Data.OleDb
Imports System.Threading
Imports TORROREXFuncoes

Module ValdaNoStart
    Dim Funcoes As New TORROREXMonitorFuncoes
    ''' <summary>
    ''' The INI sits next to the executable, so every read and write in this module goes to the same
    ''' file no matter what the working directory is.
    ''' </summary>
    Dim IniFile As String = System.AppDomain.CurrentDomain.BaseDirectory & "VALDANO.INI"
    ''' <summary>
    ''' Passed unchanged to RetornaProviderDatabaseMYGASGER on every pass; nothing in this module
    ''' assigns it.
    ''' </summary>
    Dim LogadoAmbienteHomologacao As String = ""
    Dim ServidorTaldaToGer As String = ""
    ''' <summary>
    ''' Each Executar* flag is compared with the exact string "S" after Trim, so any other value,
    ''' including lowercase "s", turns that task or origin off.
    ''' </summary>
    Dim ExecutarPVAFederal As String = ""
    Dim ExecutarPVASefaz As String = ""
    Dim ExecutarImportacaoProdutoLote As String = ""
    Dim ExecutarCriarDBCentralizador As String = ""
    Dim ExecutarSetupCaixaEntrada As String = ""
    Dim ExecutarCriarDBNfe As String = ""
    Dim ExecutarRFDGADGET As String = ""
    Dim ExecutarRFDWS As String = ""
    Dim ExecutarRFDWSSetup As String = ""
    ''' <summary>
    ''' The INI value read in Main replaces this default. The flag only affects the PVA branch,
    ''' which skips Join when it is "S".
    ''' </summary>
    Dim ProcessarMultiThread As String = "S"

    <STAThread()>
    Sub Main()
        Dim MinhaThread As System.Threading.Thread = System.Threading.Thread.CurrentThread
        Dim culture As System.Globalization.CultureInfo = New System.Globalization.CultureInfo("pt-BR")

        ' Forces dd/MM/yyyy dates, a comma as decimal separator and a dot as group separator on
        ' this thread. Values formatted or converted implicitly, such as the thread counts and
        ' pause lengths below, follow these rules.
        culture.DateTimeFormat.ShortDatePattern = "dd/MM/yyyy"
        culture.NumberFormat.CurrencyDecimalSeparator = ","
        culture.NumberFormat.NumberDecimalSeparator = ","
        culture.NumberFormat.CurrencyGroupSeparator = "."
        culture.NumberFormat.NumberGroupSeparator = "."
        System.Threading.Thread.CurrentThread.CurrentCulture = culture
        System.Threading.Thread.CurrentThread.CurrentUICulture = culture

        Dim FILE_NAME As String = "LogOperacao_" & Format(Now, "yyyyMMdd") & ".txt"
        ' Makes sure the LogOperacao folder exists under the base directory before any
        ' NovaGravaLogOperacao call.
        If Not System.IO.Directory.Exists(System.AppDomain.CurrentDomain.BaseDirectory & "LogOperacao") Then
            System.IO.Directory.CreateDirectory(System.AppDomain.CurrentDomain.BaseDirectory & "LogOperacao")
        End If

        ' The server is read from the key ServidorCelera, not from a key named after the field.
        ServidorTaldaToGer = Trim(Funcoes.INIRead(IniFile, "VALDANO", "ServidorCelera", "sql.servidor.example,21433"))
        QtdeEstoqueTreadsNoPool = Trim(Funcoes.INIRead(IniFile, "VALDANO", "QtdeEstoqueTreadsNoPool", "3"))

        ' The default is "S", so an INI without this key ends the process here, through End,
        ' before anything is written back or logged.
        Dim InterromperProcessamento As String = Funcoes.INIRead(IniFile, "VALDANO", "InterromperProcessamento", "S")
        If InterromperProcessamento = "S" Then
            End
        End If

        IDServidorAPP = Trim(Funcoes.INIRead(IniFile, "VALDANO", "IDServidorAPP", ""))
        ExecutarPVAFederal = Trim(Funcoes.INIRead(IniFile, "VALDANO", "ExecutarPVAFederal", "S"))
        ExecutarPVASefaz = Trim(Funcoes.INIRead(IniFile, "VALDANO", "ExecutarPVASefaz", "S"))
        ExecutarImportacaoProdutoLote = Trim(Funcoes.INIRead(IniFile, "VALDANO", "ExecutarImportacaoProdutoLote", "S"))
        ExecutarCriarDBCentralizador = Trim(Funcoes.INIRead(IniFile, "VALDANO", "ExecutarCriarDBCentralizador", "S"))
        ExecutarSetupCaixaEntrada = Trim(Funcoes.INIRead(IniFile, "VALDANO", "ExecutarSetupCaixaEntrada", "S"))
        ExecutarCriarDBNfe = Trim(Funcoes.INIRead(IniFile, "VALDANO", "ExecutarCriarDBNfe", "S"))
        ExecutarRFDGADGET = Trim(Funcoes.INIRead(IniFile, "VALDANO", "ExecutarRFDGADGET", "S"))
        ExecutarRFDWS = Trim(Funcoes.INIRead(IniFile, "VALDANO", "ExecutarRFDWS", "S"))
        ExecutarRFDWSSetup = Trim(Funcoes.INIRead(IniFile, "VALDANO", "ExecutarRFDWSSetup", "S"))
        ProcessarMultiThread = Trim(Funcoes.INIRead(IniFile, "VALDANO", "ProcessarMultiThread", "S"))
        PathGeracaoArquivoPVAFederal = Trim(Funcoes.INIRead(IniFile, "PATH", "PathGeracaoArquivoPVAFederal", "C:\Temp"))
        PathGeracaoArquivoPVASefaz = Trim(Funcoes.INIRead(IniFile, "PATH", "PathGeracaoArquivoPVASefaz", "C:\Temp"))

        ' Setup mode takes over the run. It turns off the RFDGADGET and RFDWS origins and all PVA
        ' and product-lot tasks, and forces a single thread. CriarDBCentralizador,
        ' SetupCaixaEntrada and CriarDBNfe keep their INI values, so only those tasks can be
        ' picked for the RFDWSSetup origin.
        If ExecutarRFDWSSetup = "S" Then
            ExecutarRFDGADGET = "N"
            ExecutarRFDWS = "N"
            ExecutarPVAFederal = "N"
            ExecutarPVASefaz = "N"
            ExecutarImportacaoProdutoLote = "N"
            QtdeEstoqueTreadsNoPool = 1
            ProcessarMultiThread = "N"
            Funcoes.NovaGravaLogOperacao("", "", "", "Parametros Desta Execução (FORAM VIRADOS por Conta de ExecutarRFDWSSetup = S)")
        End If

        ' Writes the effective values back, so missing keys appear with their defaults. The flags
        ' turned to "N" by setup mode stay "N" on the next start. IDServidorAPP and
        ' ProcessarMultiThread are read but not written back.
        Funcoes.INIWrite(IniFile, "VALDANO", "ServidorCelera", ServidorTaldaToGer)
        Funcoes.INIWrite(IniFile, "VALDANO", "QtdeEstoqueTreadsNoPool", QtdeEstoqueTreadsNoPool)
        Funcoes.INIWrite(IniFile, "VALDANO", "InterromperProcessamento", InterromperProcessamento)
        Funcoes.INIWrite(IniFile, "VALDANO", "ExecutarPVAFederal", ExecutarPVAFederal)
        Funcoes.INIWrite(IniFile, "VALDANO", "ExecutarPVASefaz", ExecutarPVASefaz)
        Funcoes.INIWrite(IniFile, "VALDANO", "ExecutarImportacaoProdutoLote", ExecutarImportacaoProdutoLote)

        Funcoes.INIWrite(IniFile, "VALDANO", "ExecutarCriarDBCentralizador", ExecutarCriarDBCentralizador)
        Funcoes.INIWrite(IniFile, "VALDANO", "ExecutarSetupCaixaEntrada", ExecutarSetupCaixaEntrada)
        Funcoes.INIWrite(IniFile, "VALDANO", "ExecutarCriarDBNfe", ExecutarCriarDBNfe)
        Funcoes.INIWrite(IniFile, "VALDANO", "ExecutarRFDGADGET", ExecutarRFDGADGET)
        Funcoes.INIWrite(IniFile, "VALDANO", "ExecutarRFDWS", ExecutarRFDWS)
        Funcoes.INIWrite(IniFile, "VALDANO", "ExecutarRFDWSSetup", ExecutarRFDWSSetup)
        Funcoes.INIWrite(IniFile, "PATH", "PathGeracaoArquivoPVAFederal", PathGeracaoArquivoPVAFederal)
        Funcoes.INIWrite(IniFile, "PATH", "PathGeracaoArquivoPVASefaz", PathGeracaoArquivoPVASefaz)

        Funcoes.NovaGravaLogOperacao("", "", "", "Parametros Desta Execução -  IDServidorAPP: " & IDServidorAPP)
        Funcoes.NovaGravaLogOperacao("", "", "", "Parametros Desta Execução -  ServidorMYGASGER: " & ServidorTaldaToGer)
        Funcoes.NovaGravaLogOperacao("", "", "", "Parametros Desta Execução -  QtdeEstoqueTreadsNoPool: " & QtdeEstoqueTreadsNoPool)
        Funcoes.NovaGravaLogOperacao("", "", "", "Parametros Desta Execução -  ExecutarPVAFederal: " & ExecutarPVAFederal)
        Funcoes.NovaGravaLogOperacao("", "", "", "Parametros Desta Execução -  ExecutarPVASefaz: " & ExecutarPVASefaz)
        Funcoes.NovaGravaLogOperacao("", "", "", "Parametros Desta Execução -  ExecutarImportacaoProdutoLote: " & ExecutarImportacaoProdutoLote)
        Funcoes.NovaGravaLogOperacao("", "", "", "Parametros Desta Execução -  ExecutarCriarDBCentralizador: " & ExecutarCriarDBCentralizador)
        Funcoes.NovaGravaLogOperacao("", "", "", "Parametros Desta Execução -  ExecutarSetupCaixaEntrada: " & ExecutarSetupCaixaEntrada)
        Funcoes.NovaGravaLogOperacao("", "", "", "Parametros Desta Execução -  ExecutarCriarDBNfe: " & ExecutarCriarDBNfe)
        Funcoes.NovaGravaLogOperacao("", "", "", "Parametros Desta Execução -  ExecutarRFDGADGET: " & ExecutarRFDGADGET)
        Funcoes.NovaGravaLogOperacao("", "", "", "Parametros Desta Execução -  ExecutarRFDWS: " & ExecutarRFDWS)
        Funcoes.NovaGravaLogOperacao("", "", "", "Parametros Desta Execução -  ExecutarRFDWSSetup: " & ExecutarRFDWSSetup)
        Funcoes.NovaGravaLogOperacao("", "", "", "Parametros Desta Execução -  ProcessarMultiThread: " & ProcessarMultiThread)
        ' AtendeSolicitacoes only returns after its loop exits, through the INI stop key or the
        ' failure counter, so Main ends right after it.
        LoopSemFim = 0
        AtendeSolicitacoes(IDServidorAPP)
    End Sub

    ''' <summary>
    ''' This loop polls ValdaNoSolicitacoes and dispatches pending requests. It stops on the INI
    ''' flag, on an empty task or origin list, or after more than 10 failed passes.
    ''' </summary>
    Sub AtendeSolicitacoes(ByVal IDServidorAPP As String)
        ' Applies the same pt-BR settings as Main, so the loop's formatting does not depend on who
        ' called this method.
        Dim MinhaThread As System.Threading.Thread = System.Threading.Thread.CurrentThread
        Dim culture As System.Globalization.CultureInfo = New System.Globalization.CultureInfo("pt-BR")

        culture.DateTimeFormat.ShortDatePattern = "dd/MM/yyyy"
        culture.NumberFormat.CurrencyDecimalSeparator = ","
        culture.NumberFormat.NumberDecimalSeparator = ","
        culture.NumberFormat.CurrencyGroupSeparator = "."
        culture.NumberFormat.NumberGroupSeparator = "."
        System.Threading.Thread.CurrentThread.CurrentCulture = culture
        System.Threading.Thread.CurrentThread.CurrentUICulture = culture

        Dim Connection As New OleDbConnection
        Dim Command As New OleDbCommand
        Dim DataAdapter As New OleDbDataAdapter
        Dim SQLString As String = ""

        ' One connection object is reused. It is opened at the start of each pass and closed in
        ' Finally, so it is closed again before any request is dispatched.
        Command.Connection = Connection
        Dim PesquisaSolicitacoes As New DataSet
        Dim RowsSolicitacoes As New DataTable
        Dim FILE_NAME As String
        Dim Msg As String
        Dim WindowsNotInteractive As Boolean
        Dim ListaTarefas As String
        Dim ListaOrigemSolicitacao As String

        LoopSemFim = 0
        Dim UltimoLoopSemFim As String = ""
        ' True only until the first pass that gets as far as the status-2 cleanup, so that cleanup
        ' runs once per process start. If an earlier step throws, the cleanup is tried again on
        ' the next pass.
        WindowsNotInteractive = True
        Do While 1 = 1
            FILE_NAME = "LogOperacao_" & Format(Now, "yyyyMMdd") & ".txt"
            PesquisaSolicitacoes.Tables.Clear()
            Try
                ' The connection string is rebuilt on every pass and kept in the shared
                ' ConnectionStringDB2. The monitor calls after the Try and the motors can then use
                ' the most recent value.
                ConnectionStringDB2 = Funcoes.RetornaProviderDatabaseMYGASGER(ServidorTaldaToGer, "Robo ValdaNo", LogadoAmbienteHomologacao)
                Connection.ConnectionString = ConnectionStringDB2
                If Connection.State = ConnectionState.Closed Then
                    Connection.Open()
                End If

                Funcoes.AtualizaValdaNoMonitor(ConnectionStringDB2, IDServidorAPP, "START", "")

                ' Re-reading the stop key on each pass lets an operator set it to "S" while the
                ' service runs. The loop then exits at the start of the next pass, after the
                ' current batch has finished.
                If Trim(Funcoes.INIRead(IniFile, "VALDANO", "InterromperProcessamento", "S")) = "S" Then
                    Funcoes.NovaGravaLogOperacao("", "", "", "VALDANO - Processo Interrompido via .INI - InterromperProcessamento: S")
                    Funcoes.AtualizaValdaNoMonitor(ConnectionStringDB2, IDServidorAPP, "STOP", "Interrompido no INI pela chave 'InterromperProcessamento=S'")
                    Exit Do
                End If

                If WindowsNotInteractive Then
                    ' Rows still in status 2 when the process starts are moved to status 3 with a
                    ' message asking for the task to be restarted. These rows were left over from
                    ' a run that did not finish them.
                    SQLString = "update ValdaNoSolicitacoes set status = " & Funcoes.aspas("3")
                    SQLString = SQLString & ", DataHoraStatus = getdate()"
                    SQLString = SQLString & ", MsgErro = " & Funcoes.aspas("Reinicie Tarefa. Servidor APP Interrompido inexperadamente")
                    SQLString = SQLString & " where Status = " & Funcoes.aspas("2")
                    Command.CommandText = SQLString
                    ' A CommandTimeout of 0 lets ADO.NET wait for the command with no time limit.
                    Command.CommandTimeout = 0
                    Command.ExecuteNonQuery()
                    WindowsNotInteractive = False
                End If

                PesquisaSolicitacoes.Tables.Clear()
                ListaTarefas = ""

                ' Builds a quoted SQL IN list from the enabled flags. For example, with only
                ' PVA_FEDERAL and CriarDBNfe on, this gives 'PVA_FEDERAL','CriarDBNfe', and the
                ' step below removes the trailing comma.
                If ExecutarPVAFederal = "S" Then
                    ListaTarefas = ListaTarefas & "'PVA_FEDERAL',"
                End If
                If ExecutarPVASefaz = "S" Then
                    ListaTarefas = ListaTarefas & "'PVA_SEFAZ',"
                End If
                If ExecutarImportacaoProdutoLote = "S" Then
                    ListaTarefas = ListaTarefas & "'IncluirProdutoLote',"
                End If
                If ExecutarCriarDBCentralizador = "S" Then
                    ListaTarefas = ListaTarefas & "'CriarDBCentralizador',"
                End If

                If ExecutarSetupCaixaEntrada = "S" Then
                    ListaTarefas = ListaTarefas & "'SetupCaixaEntrada',"
                End If
                If ExecutarCriarDBNfe = "S" Then
                    ListaTarefas = ListaTarefas & "'CriarDBNfe',"
                End If
                ' The length is converted to Boolean, so any non-zero length counts as true. An
                ' empty list is left empty here and is caught by the check further down.
                If ListaTarefas.Trim.Length Then
                    ListaTarefas = Mid(ListaTarefas, 1, ListaTarefas.Length - 1)
                End If

                ListaOrigemSolicitacao = ""
                If ExecutarRFDGADGET = "S" Then
                    ListaOrigemSolicitacao = ListaOrigemSolicitacao & "'RFDGADGET',"
                End If
                If ExecutarRFDWS = "S" Then
                    ListaOrigemSolicitacao = ListaOrigemSolicitacao & "'RFDWS',"
                End If
                If ExecutarRFDWSSetup = "S" Then
                    ListaOrigemSolicitacao = ListaOrigemSolicitacao & "'RFDWSSetup',"
                End If
                If ListaOrigemSolicitacao.Trim.Length Then
                    ListaOrigemSolicitacao = Mid(ListaOrigemSolicitacao, 1, ListaOrigemSolicitacao.Length - 1)
                End If

                ' Setting the counter to 10 before throwing means the Catch raises it to 11. The
                ' check after the Try then sees more than 10 and stops the service on this same
                ' pass.
                If ListaTarefas.Trim.Length = 0 Or ListaOrigemSolicitacao.Trim.Length = 0 Then
                    Funcoes.NovaGravaLogOperacao("", "", "", "VALDANO - Não Existem ListaTarefas ou ListaOrigemSolicitacao configurados no INI para serem Executados.")
                    Funcoes.NovaGravaLogOperacao("", "", "", "VALDANO - Será Forçado um LoopSemFim > 10 para Interromper o processamento.")
                    LoopSemFim = 10
                    Throw New System.Exception("VALDANO - Não Existem ListaTarefas ou ListaOrigemSolicitacao configurados no INI para serem Executados.")
                End If

                ' Reads only status '1' rows for the enabled tasks and origins, and adds the
                ' centralizador and caixa de entrada names through subqueries. NOLOCK avoids
                ' waiting on locks held by other writers. The sort sends the oldest DataHoraStatus
                ' first, using IDSolicitacao to break ties.
                SQLString = "SELECT t.*, "
                SQLString = SQLString & " NomeCentralizador=(SELECT Nome FROM RFDCentralizador c WITH (NOLOCK) WHERE c.Identificacao=t.Centralizador),"
                SQLString = SQLString & " NomeCaixaentrada=(SELECT Nome FROM RFDCaixaEntrada e WITH (NOLOCK) WHERE e.Centralizador=t.Centralizador AND e.Identificacao=t.CaixaEntrada)"
                SQLString = SQLString & " FROM ValdaNoSolicitacoes t WITH (NOLOCK)"
                SQLString = SQLString & " WHERE t.Status = '1'"

                SQLString = SQLString & " AND t.Tarefa IN (" & ListaTarefas & ")"
                SQLString = SQLString & " AND t.OrigemSolicitacao IN (" & ListaOrigemSolicitacao & ")"
                SQLString = SQLString & " ORDER BY DataHoraStatus, t.IDSolicitacao"
                Command.CommandText = SQLString
                Command.CommandTimeout = 0
                DataAdapter.SelectCommand = Command
                DataAdapter.Fill(PesquisaSolicitacoes, "TabSolicitacoes")
            Catch ex As Exception
                ' Any failure in the pass, including the open, the status-2 update or the SELECT,
                ' adds one to the shared counter. The loop keeps running until the counter passes
                ' 10.
                LoopSemFim += 1
                Funcoes.NovaGravaLogOperacao("", "", "", "ValdaNoSolicitacoes - Erro - LoopSemFim: " & LoopSemFim & " - " & ex.Message)
            Finally
                If Connection.State = ConnectionState.Open Then
                    Connection.Close()
                End If
            End Try

            If LoopSemFim > 10 Then
                Funcoes.AtualizaValdaNoMonitor(ConnectionStringDB2, IDServidorAPP, "STOP", "Atingiu LoopSemFim")
                Funcoes.NovaGravaLogOperacao("", "", "", "VALDANO - Processo Interrompido. Detectado 'LoopSemFim'.")
                Exit Do
            End If

            ' Both Clear calls empty the DataSet, so when the pass failed before Fill there is no
            ' table. The pass then goes straight to the heartbeat and the pause.
            If PesquisaSolicitacoes.Tables.Count = 0 Then
            Else
                RowsSolicitacoes = PesquisaSolicitacoes.Tables("TabSolicitacoes")
                If RowsSolicitacoes.Rows.Count > 0 Then
                    Funcoes.NovaGravaLogOperacao("", "", "", "ValdaNoSolicitacoes - Solicitações encontradas: " & RowsSolicitacoes.Rows.Count)
                End If

                Dim LinhaLida As Integer
                Dim IDSolicitacao As String
                For LinhaLida = 0 To RowsSolicitacoes.Rows.Count - 1
                    ' The counter is reset only when a request is actually dispatched. Passes that
                    ' succeed but find no rows keep earlier failures, so failures spread over idle
                    ' passes still add up toward the limit.
                    LoopSemFim = 0
                    IDSolicitacao = RowsSolicitacoes.Rows(LinhaLida)("IDSolicitacao").ToString.Trim

                    ' Holds the last dispatched IDSolicitacao, which the Stand By heartbeat at the
                    ' end of each pass reports.
                    UltimoLoopSemFim = IDSolicitacao

                    ' Dispatch waits in 15-second steps while the shared thread count is zero or
                    ' less. Nothing in this loop changes that count, so it depends on code
                    ' elsewhere raising it.
                    Do While QtdeEstoqueTreadsNoPool <= 0
                        Dim SegundosTentandoNovamente As Integer = 15
                        Funcoes.NovaGravaLogOperacao("", "", "", "QtdeEstoqueTreadsNoPool - Sem Estoque de Treads no Pool. Esperando " & SegundosTentandoNovamente & " para nova tentativa ... ")
                        System.Threading.Thread.Sleep(SegundosTentandoNovamente * 1000)
                    Loop

                    Funcoes.NovaGravaLogOperacao("", "", "", "IDSolicitacao = " & IDSolicitacao & " - Disparando Tread para a Tarefa: " & RowsSolicitacoes.Rows(LinhaLida)("Tarefa").ToString.Trim)
                    ' Task names are compared in upper case on both sides, so case differences in
                    ' the table do not matter. A row whose Tarefa matches no branch is skipped and
                    ' keeps its status.
                    If RowsSolicitacoes.Rows(LinhaLida)("Tarefa").ToString.Trim.ToUpper = "PVA_SEFAZ".ToUpper _
                            Or RowsSolicitacoes.Rows(LinhaLida)("Tarefa").ToString.Trim.ToUpper = "PVA_FEDERAL".ToUpper Then
                        ' Each request gets its own ValdaNoMotor instance, so concurrent PVA
                        ' threads do not share one object.
                        Dim ValdaNo As New ValdaNoMotor(IDSolicitacao)
                        ValdaNo.RowSolicitacao = RowsSolicitacoes.Rows(LinhaLida)
                        Dim ValdaNoThread As New System.Threading.Thread(AddressOf ValdaNo.ThreadProcNaClassePVA)
                        ValdaNoThread.Start()
                        ' PVA threads are joined only when ProcessarMultiThread is "N". With "S",
                        ' several PVA requests can run at the same time while the loop moves on to
                        ' the next row and the next pass.
                        If ProcessarMultiThread = "N" Then
                            ValdaNoThread.Join()
                        End If

                    ElseIf RowsSolicitacoes.Rows(LinhaLida)("Tarefa").ToString.Trim.ToUpper = "IncluirProdutoLote".ToUpper Then
                        Dim ValdaNo As New ValdaNoMotor(IDSolicitacao)
                        ValdaNo.RowSolicitacao = RowsSolicitacoes.Rows(LinhaLida)
                        Dim ValdaNoThread As New System.Threading.Thread(AddressOf ValdaNo.ThreadProcNaClasseCadProduto)
                        ValdaNoThread.Start()
                        ' Product-lot imports are always joined, so they run one at a time and
                        ' hold up the rest of the batch until they finish.
                        ValdaNoThread.Join()

                    ElseIf RowsSolicitacoes.Rows(LinhaLida)("Tarefa").ToString.Trim.ToUpper = "CriarDBCentralizador".ToUpper _
                            Or RowsSolicitacoes.Rows(LinhaLida)("Tarefa").ToString.Trim.ToUpper = "CriarDBNfe".ToUpper _
                            Or RowsSolicitacoes.Rows(LinhaLida)("Tarefa").ToString.Trim.ToUpper = "SetupCaixaEntrada".ToUpper Then
                        Dim ValdaNo As New ValdaNoMotor(IDSolicitacao)
                        ValdaNo.RowSolicitacao = RowsSolicitacoes.Rows(LinhaLida)
                        ' Only the database and setup tasks get the server name. Each of these
                        ' threads is joined before the next row is handled.
                        ValdaNo.ServidorTaldaToGer = ServidorTaldaToGer
                        Dim ValdaNoThread As New System.Threading.Thread(AddressOf ValdaNo.ThreadProcNaClasseCriarDB)
                        ValdaNoThread.Start()
                        ValdaNoThread.Join()
                    End If
                Next
            End If

            ' The heartbeat uses the connection string from the latest pass, or the previous one
            ' if rebuilding it failed.
            Funcoes.AtualizaValdaNoMonitor(ConnectionStringDB2, IDServidorAPP, "START", "Stand By - (Ult.IDSolicitacao " & UltimoLoopSemFim & ")")
            ' The String "10" is converted implicitly when multiplied, giving a 10,000 ms pause
            ' between passes.
            Dim SegundosAguardando As String = 10

            System.Threading.Thread.Sleep(SegundosAguardando * 1000)
        Loop
    End Sub

    ''' <summary>
    ''' Depends on ConnectionStringDB2 having already been set by a polling pass, because it reads
    ''' that shared value directly. The outer Finally writes the end-of-processing log line whatever
    ''' happens inside.
    ''' </summary>
    Private Sub ExecutarRevisaoRFDWSIncluirProdutosAsinc()
        Dim Connection As New OleDbConnection
        Dim Command As New OleDbCommand
        Dim DataSet As New DataSet
        Dim DataAdapter As New OleDbDataAdapter
        Dim SQLString As String = ""

        Connection.ConnectionString = ConnectionStringDB2
        Command.Connection = Connection
        ' The buffer filter in the query below uses this fixed IDSolicitacao value.
        Dim IDSolicitacao As String = "-999"
        Funcoes.NovaGravaLogOperacao("", "", "RevisaoRFDWSIncluirProdutosAsinc", "*** INICIO DO PROCESSAMENTO")

        Try
            Try
                If Connection.State = ConnectionState.Closed Then
                    Connection.Open()
                End If

                Funcoes.NovaGravaLogOperacao("", "", "RevisaoRFDWSIncluirProdutosAsinc", "Identificando os Databases dos Produtos a Serem Processados")
                ' Groups the RFDCaixaEntrada rows that have buffered product revisions by SPED
                ' database and server, taking one UF per group through MAX. The result is one row
                ' for each database to process.
                SQLString = "select NomeDatabaseSPED, IPServidorSPED, UF = max(UF) from RFDCaixaEntrada e with (NOLOCK)"
                SQLString = SQLString & " where exists (select 1 from EFDBufferRevisaoProdutos with (NOLOCK)"
                SQLString = SQLString & " where EFDBufferRevisaoProdutos.IDSolicitacao = " & IDSolicitacao
                SQLString = SQLString & " and EFDBufferRevisaoProdutos.NomeBuffer = e.NomeBuffer)"
                SQLString = SQLString & " group by NomeDatabaseSPED, IPServidorSPED"
                Command.CommandText = SQLString
                Command.CommandTimeout = 0
                DataAdapter.SelectCommand = Command
                DataAdapter.Fill(DataSet, "Databases")

                Dim LinhaLida As Integer
                Dim RevisarRFDWSIncluirProdutosAsinc As New RevisarRFDWSIncluirProdutosAsinc
                Dim NomeBuffer As String
                Dim IPServidorSPED As String
                Dim UF As String
                ' Each database is handled in its own Try, so a failure is logged and the loop
                ' moves on to the remaining databases. NomeBuffer actually holds the
                ' NomeDatabaseSPED column.
                For LinhaLida = 0 To DataSet.Tables("Databases").Rows.Count - 1
                    Try
                        NomeBuffer = DataSet.Tables("Databases").Rows(LinhaLida)("NomeDatabaseSPED").ToString.Trim
                        IPServidorSPED = DataSet.Tables("Databases").Rows(LinhaLida)("IPServidorSPED").ToString.Trim
                        UF = DataSet.Tables("Databases").Rows(LinhaLida)("UF").ToString.Trim
                        Funcoes.NovaGravaLogOperacao("", "", "RevisaoRFDWSIncluirProdutosAsinc", "Processando Database: " & LinhaLida + 1 & "/" & DataSet.Tables("Databases").Rows.Count & " - NomeBuffer = " & NomeBuffer)
                        Call RevisarRFDWSIncluirProdutosAsinc.Processar(NomeBuffer, IPServidorSPED, UF)
                        Funcoes.NovaGravaLogOperacao("", "", "RevisaoRFDWSIncluirProdutosAsinc", "NomeBuffer = " & NomeBuffer & " - Concluido com Sucesso!")
                    Catch ex As Exception
                        ' The SQL in this log line is the database-discovery query, not anything
                        ' run by Processar.
                        Funcoes.NovaGravaLogOperacao("", "", "RevisaoRFDWSIncluirProdutosAsinc", "ERRO Processar Database: " & LinhaLida + 1 & "/" & DataSet.Tables("Databases").Rows.Count & " - " & ex.Message & " - SQL: " & SQLString)
                    End Try
                Next
            Catch ex As Exception
                ' Reached when opening the connection or running the discovery query fails; in
                ' that case no database is processed.
                Funcoes.NovaGravaLogOperacao("", "", "RevisaoRFDWSIncluirProdutosAsinc", "ERRO Identificando os Databases dos Produtos a Serem Processados: " & ex.Message & " - SQL: " & SQLString)
            End Try
        Finally
            Funcoes.NovaGravaLogOperacao("", "", "RevisaoRFDWSIncluirProdutosAsinc", "*** FIM DO PROCESSAMENTO")
        End Try
    End Sub
End Module
