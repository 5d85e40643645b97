' Runs one pass of the monitor. It logs start-up details, forces a pt-BR culture with a dd/MM/yyyy
' short date, records the machine name and loads every setting through LeituraParametrosINI before
' any other work. A non-empty command line switches to a single SubidaTurbinada run and then ends
' the process. Otherwise the pass stops when another JalroTo process is found, unless the settings
' allow it. It then moves or uploads XML files, sends the three ECF/NF1 inboxes through
' Processamento, runs each enabled download step and writes the download timestamps back to
' IniFile.
Imports System.IO
Imports System.Data.SqlClient
Imports System.Xml
Imports System.Security.Cryptography
Imports System.Math
Imports Ionic.Utils
Imports System.Net.Mail
Imports System.Text.RegularExpressions
Imports System.Globalization
Imports System.Threading

Partial Public Class RFDMonitorTransmissao

    ''' <summary>
    ''' Returns early, after a log entry, on a bad date pattern, a failed INI read, a second
    ''' instance or XML move mode. In command-line mode it never returns, because End stops the
    ''' whole process.
    ''' </summary>
    Public Sub Executar()

        Dim tLogOperacao As String
        Dim tLogOperacao_DownloadExtracaoCTE As String
        Dim tLogOperacao_DownloadExtracaoCanceladoresSAT As String
        Dim tLogOperacao_DownloadEventoCancelamentoNFE As String
        Dim tLogOperacao_DownloadEventoCancelamentoNFC As String
        Dim tLogOperacao_DownloadEventoCancelamentoCTE As String
        Dim tLogOperacaoDownloadExtracaoXML As String
        Dim tLogOperacaoDownloadExtracaoSATNFC As String
        Dim t_LogOperacaoDownloadNFS As String

        ' Every log name is built once from Now at this point: a prefix, the eight digits of
        ' yyyyMMdd and ".txt". A run that crosses midnight keeps writing to the files of the day
        ' it started.
        tLogOperacao = "LogOperacao_" & Format(Now, "yyyyMMdd") & ".txt"
        tLogOperacaoDownloadExtracaoXML = "LogOperacao_DownloadExtracaoXML_" & Format(Now, "yyyyMMdd") & ".txt"
        tLogOperacaoDownloadExtracaoSATNFC = "LogOperacao_DownloadExtracaoSATNFC_" & Format(Now, "yyyyMMdd") & ".txt"
        t_LogOperacaoDownloadNFS = "LogOperacao_DownloadNFS_" & Format(Now, "yyyyMMdd") & ".txt"
        ' The CTE, SAT canceller and cancellation-event logs use a BuddyWin prefix, so their
        ' entries stay in files apart from the XML and SAT/NFC download logs.
        tLogOperacao_DownloadExtracaoCTE = "LogOperacao_BuddyWinCTE_" & Format(Now, "yyyyMMdd") & ".txt"
        tLogOperacao_DownloadExtracaoCanceladoresSAT = "LogOperacao_BuddyWinCancSAT_" & Format(Now, "yyyyMMdd") & ".txt"
        tLogOperacao_DownloadEventoCancelamentoNFE = "LogOperacao_BuddyWinEveCancNFE_" & Format(Now, "yyyyMMdd") & ".txt"
        tLogOperacao_DownloadEventoCancelamentoNFC = "LogOperacao_BuddyWinEveCancNFC_" & Format(Now, "yyyyMMdd") & ".txt"
        tLogOperacao_DownloadEventoCancelamentoCTE = "LogOperacao_BuddyWinEveCancCTE_" & Format(Now, "yyyyMMdd") & ".txt"

        Dim tComand As String
        Dim arrDiretorios() As String
        Dim tCurrentDirectory As String
        Dim pProcesso As System.Diagnostics.Process
        Dim NroProcessosLocaisJalroTo As Integer

        ' The managed thread ID goes into the first log line of the run, which marks where each
        ' run begins in the shared daily log.
        Dim tThreadID As Integer = Thread.CurrentThread.ManagedThreadId
        Funcoes.GravaLogOperacao("", "", "LAUNCH - ThreadID: " & tThreadID, tLogOperacao)

        Funcoes.GravaLogOperacao("", "", "Versão: " & TORROREXFuncoes.Diversos.VersaoExecutavel() & "  -  Ultimo Setup: " & Funcoes.DataHoraUltimoPacoteSetupAtualizacao(), tLogOperacao)

        ' The culture is replaced on the current thread only. Date formatting done here
        ' afterwards, including the Format(Now, ...) calls below, follows pt-BR with the short
        ' date pattern forced to dd/MM/yyyy.
        Dim culture As CultureInfo = New CultureInfo("pt-BR")
        culture.DateTimeFormat.ShortDatePattern = "dd/MM/yyyy"
        Thread.CurrentThread.CurrentCulture = culture
        Thread.CurrentThread.CurrentUICulture = culture

        ' tCurrentDirectory holds the thread's short date pattern here, not a directory.
        tCurrentDirectory = System.Threading.Thread.CurrentThread.CurrentCulture.DateTimeFormat.ShortDatePattern

        ' ToUpper lets "dd/MM/yyyy" match "DD/MM/YYYY", and "DD/MM/AAAA" is the form the message
        ' below asks for. Any other pattern is logged and the method returns before the INI is
        ' read.
        If tCurrentDirectory.Trim.ToUpper <> "DD/MM/AAAA" And tCurrentDirectory.Trim.ToUpper <> "DD/MM/YYYY" Then
            Dim tMsgSubidaTurbinada As String = "As Opções de Data no Windows no 'Painel de Controle / Regional Settings' estão Inválidas."
            tMsgSubidaTurbinada = tMsgSubidaTurbinada & vbNewLine & "O Formato Atual Configurado é: " & tCurrentDirectory
            tMsgSubidaTurbinada = tMsgSubidaTurbinada & vbNewLine & "O Formato deve ser: " & "dd/MM/aaaa (ou dd/MM/yyyy se seu Windows é Ingles)"
            tMsgSubidaTurbinada = tMsgSubidaTurbinada & vbNewLine & "Execução sendo Abortada"
            Funcoes.GravaLogOperacao("", "", tMsgSubidaTurbinada, tLogOperacao)
            Exit Sub
        End If

        ' The "WEB" fallback is replaced as soon as DNS answers. If GetHostEntry throws, the
        ' exception leaves Executar with nothing else done.
        Microcomputador = "WEB"
        Dim hostip As System.Net.IPHostEntry
        hostip = System.Net.Dns.GetHostEntry(System.Net.Dns.GetHostName())
        Microcomputador = hostip.HostName

        ' Only the first dot-separated label is kept, trimmed, upper-cased and cut to 30
        ' characters. For example, "caixa01.loja.local" gives "CAIXA01", and a name without dots
        ' is used whole.
        arrDiretorios = Split(Microcomputador, ".")
        If arrDiretorios(0) Is Nothing = False Then
            Microcomputador = Microsoft.VisualBasic.Left(UCase(Microsoft.VisualBasic.Trim(arrDiretorios(0))), 30)
        End If

        Funcoes.GravaLogOperacao("", "", "Efetuando a Leitura de Parâmetros (INI) no JalroTo ...", tLogOperacao)
        Console.WriteLine(vbNewLine & "RFDMonitor - Efetuando a Leitura de Parâmetros (INI) ...")
        ' Every setting read below, such as paths, limits, S/N flags, connection strings and
        ' IniFile, is filled by this call, so nothing past this point may run before it succeeds.
        If LeituraParametrosINI(tLogOperacao) = False Then
            Funcoes.GravaLogOperacao("", "", "Arquivo RFD.INI Não Localizado. Processamento Interrompido. Faça a Configuração do RFDMonitor.NET", tLogOperacao)
            Exit Sub
        End If

        ' Command() is the raw argument text after the executable name. Any non-blank value
        ' selects the command-line mode and skips the normal cycle entirely.
        tComand = Command().Trim
        If tComand.Trim.Length > 0 Then
            Console.WriteLine(vbNewLine & "RFDMonitor - Processando a Leitura e Atualização do Status dos Protocolos Recebidos da SEFAZ ...")
            Funcoes.GravaLogOperacao("", "", "INICIADO PROCESSAMENTO NO MODO TURBINADO: " & Command(), tLogOperacao)

            Dim arrCommand() As String
            Dim t_Diretorio As String = ""

            ' Fields are separated by ";". Indexes 0 to 3 are read, so a command line with fewer
            ' than four fields (five for PEINERAR) is logged and ends the process here. An example
            ' is "TURBINADO;a;b;c".
            arrCommand = tComand.Split(";"c)
            If arrCommand.Length < 4 OrElse (arrCommand(0) = "PEINERAR" AndAlso arrCommand.Length < 5) Then
                Funcoes.GravaLogOperacao("", "", "Quantidade de Parametros Insuficiente na Linha de Comando: " & tComand, tLogOperacao)
                Console.WriteLine(vbNewLine & "Quantidade de Parametros Insuficiente na Linha de Comando: " & tComand)
                End
            End If
            ' The mode checks below compare arrCommand(0) untrimmed and case-sensitively. So
            ' "turbinado" or " TURBINADO" reaches an End without running anything, even though the
            ' log shows the trimmed text.
            Funcoes.GravaLogOperacao("", "", "Parametro arrCommand(0): " & arrCommand(0).Trim, tLogOperacao)
            Funcoes.GravaLogOperacao("", "", "Parametro arrCommand(1): " & arrCommand(1).Trim, tLogOperacao)
            Funcoes.GravaLogOperacao("", "", "Parametro arrCommand(2): " & arrCommand(2).Trim, tLogOperacao)
            Funcoes.GravaLogOperacao("", "", "Parametro arrCommand(3): " & arrCommand(3).Trim, tLogOperacao)

            ' Only PEINERAR reads the fifth field. The other modes pass an empty directory to
            ' SubidaTurbinada.
            If arrCommand(0) = "PEINERAR" Then
                t_Diretorio = arrCommand(4).Trim
                Funcoes.GravaLogOperacao("", "", "Parametro arrCommand(4): " & t_Diretorio.Trim, tLogOperacao)
            End If

            ' A first field other than these three reaches the Else and ends the process. Every
            ' path through this block ends with End.
            If arrCommand(0) = "TURBINADO" Or arrCommand(0) = "RETROATIVO" Or arrCommand(0) = "PEINERAR" Then

                Try
                    Dim bProcessandoArquivos As Boolean = False
                    ' The constructor gets the mode and the next three fields trimmed. For
                    ' example, "PEINERAR;a;b;c;D:\Dados" passes "PEINERAR", "a", "b", "c" and
                    ' "D:\Dados".
                    Dim sub_Turbinada As SubidaTurbinada = New SubidaTurbinada(arrCommand(0).Trim, arrCommand(1).Trim, arrCommand(2).Trim, arrCommand(3).Trim, t_Diretorio)
                    sub_Turbinada.Executar()
                Catch ex As Exception
                    ' A failure is only logged and echoed to the console. The End in Finally then
                    ' terminates the process either way.
                    Funcoes.GravaLogOperacao("", "", "ERRO DO FINAL DA CHAMADA Subida.Executar() - " & ex.Message, tLogOperacao)
                    Console.WriteLine(vbNewLine & "ERRO DO FINAL DA CHAMADA Subida.Executar() - " & ex.Message)
                Finally
                    End
                End Try

            Else
                End
            End If

            End
        End If

        Funcoes.GravaLogOperacao("", "", "Identificando Processos do JalroTo em Execução  ...", tLogOperacao)
        Console.WriteLine(vbNewLine & "Identificando Processos do JalroTo em Execução  ...")
        NroProcessosLocaisJalroTo = 0
        ' The count includes this process itself when it runs as JalroTo, so one match is normal
        ' and two or more means another instance. ProcessName carries no ".exe", and an
        ' InvalidOperationException from a process that has already exited just skips that entry.
        For Each pProcesso In System.Diagnostics.Process.GetProcesses
            Try
                If pProcesso.ProcessName.ToUpper.Trim = "JALROTO" Then
                    NroProcessosLocaisJalroTo = NroProcessosLocaisJalroTo + 1
                End If
            Catch ex As InvalidOperationException
            End Try
        Next
        Funcoes.GravaLogOperacao("", "", "Qtde de Intâncias do JalroTo.exe encontrado processando foi de: " & NroProcessosLocaisJalroTo, tLogOperacao)

        If NroProcessosLocaisJalroTo > 1 Then
            ' With another instance running, the run stops if RodandoLocalmenteTelveza is "N" or
            ' if both upload limits are non-zero. It goes on only when the flag is not "N" and at
            ' least one limit reads as 0. Val turns an empty or non-numeric limit into 0.
            If RodandoLocalmenteTelveza = "N" Or (Val(QtdeLimiteArquivosECFSubir) <> 0 And Val(QtdeLimiteArquivosXMLSubir) <> 0) Then
                Funcoes.GravaLogOperacao("", "", "Execução Interrompida pois foram encontradas " & NroProcessosLocaisJalroTo & " de Intancias do JalroTo.exe", tLogOperacao)
                Exit Sub
            Else
                Funcoes.GravaLogOperacao("", "", "Execução NÃO Interrompida pois Esta com Parametro RodandoLocalmenteTelveza = 'S'", tLogOperacao)
            End If
        End If

        ' XML work needs all three conditions: the flag set to "S", a non-blank inbox and a
        ' non-zero limit. Val gives 0 for an empty or non-numeric limit, which disables the step.
        If EnviarXMLCentralizador = "S" And PathCaixaEntradaXML.Trim.Length <> 0 And Val(QtdeLimiteArquivosXMLSubir) <> 0 Then
            ' Mode "3" moves files to MoverPathDestino instead of sending them, then returns. In
            ' this mode the ECF inboxes and every download step are skipped.
            If DestinoEnvioModo = "3" Then
                Console.WriteLine(vbNewLine & "RFDMonitor - Mover arquivos XMLS da NF-e para a Pasta: " & MoverPathDestino.Trim)
                ' AllDirectories collects files from every subfolder of the inbox. An empty inbox
                ' gives a zero-length array, so the loop runs zero times and the log reports 0
                ' files.
                Dim arrDiretorio() As String = Directory.GetFiles(PathCaixaEntradaXML.Trim, "*.*", SearchOption.AllDirectories)
                Funcoes.GravaLogOperacao("", "", "===INICIO DE PROCESSAMENTO===(Movendo Arquivos para a Pasta: " & MoverPathDestino.Trim & ")======================================================================================================", tLogOperacao)
                Funcoes.GravaLogOperacao("", "", "Efetuando a Leitura do Diretorio = " & PathCaixaEntradaXML.Trim & " e encontrado: " & UBound(arrDiretorio) + 1 & " Arquivos.", tLogOperacao)
                Funcoes.GravaLogOperacao("", "", "Esta Rodada Estará Limitado a " & QtdeLimiteArquivosXMLSubir & " Arquivos XML (NFE/CTE/NFC-e/SAT) a serem Transmitidos", tLogOperacao)

                Dim tCaminhoCompletoOriginal As String = ""
                Dim tNomeDoArquivo As String = ""
                Dim tCaminhoCompletoNovo As String = ""

                Try
                    Dim x As Integer
                    Dim arrCaminhoDoArquivo() As String


                    ' The loop moves every file found and does not apply
                    ' QtdeLimiteArquivosXMLSubir. Only the name after the last backslash is kept,
                    ' so "In\A\1.xml" and "In\B\1.xml" both go to MoverPathDestino\1.xml, and the
                    ' later copy replaces the earlier one.
                    For x = 0 To UBound(arrDiretorio)
                        tCaminhoCompletoOriginal = arrDiretorio(x)
                        arrCaminhoDoArquivo = Split(tCaminhoCompletoOriginal, "\")
                        tNomeDoArquivo = arrCaminhoDoArquivo(UBound(arrCaminhoDoArquivo))
                        tCaminhoCompletoNovo = MoverPathDestino & "\" & tNomeDoArquivo
                        Funcoes.GravaLogOperacao("", "", "Movendo Arquivo: " & tCaminhoCompletoOriginal, tLogOperacao)
                        ' Delete runs only after Copy has succeeded, so a source file is never
                        ' removed without its copy. Any exception ends the whole loop: earlier
                        ' files stay moved and later ones remain in the inbox.
                        File.Copy(tCaminhoCompletoOriginal.Trim, tCaminhoCompletoNovo, True)
                        File.Delete(tCaminhoCompletoOriginal.Trim)
                    Next

                Catch ex As Exception
                    Funcoes.GravaLogOperacao("", "", "Erro no Processamento: " & ex.Message, tLogOperacao)
                Finally
                    Funcoes.GravaLogOperacao("", "", "===FIM DE PROCESSAMENTO===(Movendo Arquivos para a Pasta)======================================================================================================", tLogOperacao)
                End Try

                Exit Sub
            Else
                Dim SomenteBase As String = ""
                ' Mode "2" passes "S" as the SomenteBase argument of ProcessaXMLNFe, and every
                ' other mode that reaches here passes "N".
                If DestinoEnvioModo = "2" Then
                    SomenteBase = "S"
                Else
                    SomenteBase = "N"
                End If
                Console.WriteLine(vbNewLine & "RFDMonitor - Transmitindo arquivos XMLS da NF-e para o Centralizador ...")
                Funcoes.GravaLogOperacao("", "", "Chamando  processar.ProcessaXMLNFe() - ServidorTelveza: " & ServidorTelveza, tLogOperacao)
                ' The regex masks, ignoring case, the value of any password= or pwd= key up to the
                ' next semicolon. For example, "Server=s;Pwd=abc;" is logged as
                ' "Server=s;Pwd=********;". If() turns a Nothing string into an empty one before
                ' Regex.Replace sees it.
                Funcoes.GravaLogOperacao("", "", "Chamando  processar.ProcessaXMLNFe() - ConnectionStringMYGASGER: " & Regex.Replace(If(ConnectionStringMYGASGER, ""), "(?i)(password|pwd)\s*=[^;]*", "$1=********"), tLogOperacao)
                Funcoes.GravaLogOperacao("", "", "Chamando  processar.ProcessaXMLNFe() - ConnectionStringDBCentralizador: " & Regex.Replace(If(ConnectionStringDBCentralizador, ""), "(?i)(password|pwd)\s*=[^;]*", "$1=********"), tLogOperacao)
                Dim NroArquivos As Integer = 0
                ' One call hands BACALHAU_ProcessarXML the INI settings, the machine name found
                ' above, the executable version and this run's main log file.
                Dim processar As New RaldaTor.BACALHAU_ProcessarXML
                processar.ProcessaXMLNFe(PathCaixaEntradaXML, "", False, IDServidorAPP, _
                                       tLogOperacao, QtdeLimiteArquivosXMLSubir, RodandoLocalmenteTelveza, PathErros, _
                                       SubPastaErros, PathBackupEnviados, SubPastaBackupEnviados, EmailGerenciamentoDestinatario, TORROREXFuncoes.Diversos.VersaoExecutavel(), ServidorTelveza, _
                                       Microcomputador, ConnectionStringDBCentralizador, ConnectionStringMYGASGER, "", IDCentralizador, TSPED, EmailDoCentralizador, _
                                       NomeCentralizador, ServidorLocalCentralizador, PortaIP, NotificacaoEmail, EmailDoCliente, NomeDoCliente, _
                                       TipoArmazenagemECF, UF, DataInicioEnvioXML, DataInicioEnvioECF, DataInicioEnvioNFCSAT, SistemaFiscalUsado, _
                                       UsuarioSefaz, SenhaSefaz, CategoriaUsuarioSefaz, SubirSefaz, ChaveApocrifa, AssinanteTrial, _
                                       False, NroArquivos, SomenteBase, GuardarXmlRepositorioSomente, False)
                If processar.BaseCentralizadorEmManutencao = True Then
                End If
            End If
        Else
            ' The three values that gate the XML step are logged, so a disabled step can be traced
            ' to its cause.
            Funcoes.GravaLogOperacao("", "", "Instalação Não Configurada Para Executar a Subida de XMLs. Parametros QtdeLimiteArquivosXMLSubir=" & QtdeLimiteArquivosXMLSubir & " - EnviarXMLCentralizador=" & EnviarXMLCentralizador & " - PathCaixaEntradaXML=" & PathCaixaEntradaXML, tLogOperacao)
        End If

        ' The three ECF/NF1 inboxes run in a fixed order: retificação, then SOMENTEBASE, then the
        ' main inbox. Each needs its own non-blank path, and all share the
        ' QtdeLimiteArquivosECFSubir gate and the main log file.
        If PathCaixaEntradaRetificacao.Trim.Length <> 0 And Val(QtdeLimiteArquivosECFSubir) <> 0 Then
            Console.WriteLine(vbNewLine & "RFDMonitor - Transmitindo Arquivos de RETIFICAÇÃO da NFP (ECF e NF Mod. 1) para a SEFAZ e Centralizador ...")
            Processamento(PathCaixaEntradaRetificacao, tLogOperacao)
        Else
            Funcoes.GravaLogOperacao("", "", "Instalação Não Configurada Para Executar a Subida de ECFs/NF1 de RETIFICAÇÕES. Parametros QtdeLimiteArquivosECFSubir=" & QtdeLimiteArquivosECFSubir & " - PathCaixaEntradaRetificacao=" & PathCaixaEntradaRetificacao, tLogOperacao)
        End If

        ' As above, a zero or non-numeric ECF limit skips this inbox even when its path is set.
        If PathCaixaEntradaSOMENTEBASE.Trim.Length <> 0 And Val(QtdeLimiteArquivosECFSubir) <> 0 Then
            Console.WriteLine(vbNewLine & "RFDMonitor - Transmitindo Arquivos da NFP (ECF e NF Mod. 1) para SOMENTE BASE no Centralizador ...")
            Processamento(PathCaixaEntradaSOMENTEBASE, tLogOperacao)
        Else
            Funcoes.GravaLogOperacao("", "", "Instalação Não Configurada Para Executar a Subida de ECFs/NF1 SOMENTEBASE. Parametros QtdeLimiteArquivosECFSubir=" & QtdeLimiteArquivosECFSubir & " - PathCaixaEntradaSOMENTEBASE=" & PathCaixaEntradaSOMENTEBASE, tLogOperacao)
        End If

        ' The main inbox is handled last, after both special inboxes have been processed.
        If PathCaixaEntrada.Trim.Length <> 0 And Val(QtdeLimiteArquivosECFSubir) <> 0 Then
            Console.WriteLine(vbNewLine & "RFDMonitor - Transmitindo Arquivos da NFP (ECF e NF Mod. 1) para a SEFAZ e Centralizador ...")
            Processamento(PathCaixaEntrada, tLogOperacao)
        Else
            Funcoes.GravaLogOperacao("", "", "Instalação Não Configurada Para Executar a Subida de ECFs/NF1. Parametros QtdeLimiteArquivosECFSubir=" & QtdeLimiteArquivosECFSubir & " - PathCaixaEntrada=" & PathCaixaEntrada, tLogOperacao)
        End If


        'Download de XMLs
        If DownloadXML = "S" Then

            ' The timestamp is taken before the download starts and passed to
            ' ProcessarDownloadExtracaoXML. Afterwards the same value is stored as
            ' DataHoraImplantacaoDownloadXML in the DownloadXML section.
            Dim tDataHoraAtual As String = Format(Now, "dd/MM/yyyy HH:mm:ss")

            Console.WriteLine(vbNewLine & "RFDMonitor - Processando o Download de XMLs das Caixas de Entrada ...")
            ' The printed destination is DownloadPath only when DownloadDestino is exactly
            ' "PASTA". Any other value shows the email address.
            Console.WriteLine(vbNewLine & "RFDMonitor - Destino do Download de XMLs: " & IIf(DownloadDestino = "PASTA", DownloadPath, DownloadEmail))
            If DownloadEmail.Trim.Length <> 0 Then
                ' The password is not printed, and fixed asterisks take its place.
                Console.WriteLine(vbNewLine & "RFDMonitor - Configuracoes do Servidor de Email: " & DownloadEmailSMTP & " - " & DownloadEmailPorta & " - " & DownloadEmailUsuario & " - " & "********" & " - DownloadEmailAutenticacao=" & DownloadEmailAutenticacao)
            End If

            ProcessarDownloadExtracaoXML(tLogOperacaoDownloadExtracaoXML, tDataHoraAtual)

            Try
                ' INI write errors are swallowed, so a failed save cannot stop the SAT/NFC, CTE
                ' and event downloads that follow.
                Funcoes.INIWrite(IniFile, "DownloadXML", "DataHoraImplantacaoDownloadXML", tDataHoraAtual)
            Catch ex As Exception
            End Try

        Else
            Funcoes.GravaLogOperacao("", "", "Instalação Não Configurada Para Executar o Download de XML das Caixas de Entrada para Pastas e/ou Envio para Email" & PathCaixaEntrada, tLogOperacao)
        End If

        'Download de SAT/NFCe
        If DownloadSATNFC = "S" Then

            ' SAT and NFC share one timestamp and one log file. SAT runs first, and the timestamp
            ' is saved only after both calls return.
            Dim tDataHoraAtual As String = Format(Now, "dd/MM/yyyy HH:mm:ss")

            Console.WriteLine(vbNewLine & "RFDMonitor - Processando o Download de SATs e NFCs das Caixas de Entrada ...")
            Console.WriteLine(vbNewLine & "RFDMonitor - Destino do Download de SATs e NFCs: " & IIf(DownloadDestinoSATNFC = "PASTA", DownloadPathSATNFC, DownloadEmailSATNFC))
            Console.WriteLine(vbNewLine & "RFDMonitor - Tipo do Modo de Extração: " & TipoExtracaoSATNFC)
            Console.WriteLine(vbNewLine & "RFDMonitor - Configuracao do ExecutarBuddyWin: " & ExecutarBuddyWin)

            Console.WriteLine(vbNewLine & "Processando SATs ...")
            ProcessarDownloadExtracaoSAT(tLogOperacaoDownloadExtracaoSATNFC, tDataHoraAtual)

            Console.WriteLine(vbNewLine & "Processando NFCs ...")
            ProcessarDownloadExtracaoNFC(tLogOperacaoDownloadExtracaoSATNFC, tDataHoraAtual)

            Try
                Funcoes.INIWrite(IniFile, "DOWNLOADSATNFC", "DataHoraUltimoDownloadSATNFC", tDataHoraAtual)
            Catch ex As Exception
            End Try

        Else
            Funcoes.GravaLogOperacao("", "", "Instalação Não Configurada Para Executar o Download de XML das Caixas de Entrada para Pastas e/ou Envio para Email" & PathCaixaEntrada, tLogOperacao)
        End If

        'Download de CTE
        If DownloadCTE = "S" And ExecutarBuddyWin = "S" Then
            ' This CTE step, like the canceller and event steps below, also needs ExecutarBuddyWin
            ' set to "S". With it off, each of them logs its skip message.
            Console.WriteLine(vbNewLine & "RFDMonitor - Processando o Download de CTEs das Caixas de Entrada ...")
            Console.WriteLine(vbNewLine & "RFDMonitor - Destino do Download de CTEs: " & IIf(DownloadDestinoCTE = "PASTA", DownloadPathCTE, DownloadEmailCTE))
            If DownloadEmailCTE.Trim.Length <> 0 Then
                Console.WriteLine(vbNewLine & "RFDMonitor - Configuracoes do Servidor de Email: " & DownloadEmailSMTP & " - " & DownloadEmailPorta & " - " & DownloadEmailUsuario & " - " & "********" & " - DownloadEmailAutenticacao=" & DownloadEmailAutenticacao)
            End If

            'DOWNLOAD DE CTE
            ProcessarDownloadExtracaoCTE(tLogOperacao_DownloadExtracaoCTE, DataHoraUltimoDownloadCancCTE)
            ' Unlike the XML and SAT/NFC steps, this one passes the class field
            ' DataHoraUltimoDownloadCancCTE. Whatever that field holds after the call is written
            ' back to the BuddyWinCTE section.
            Try
                Funcoes.INIWrite(IniFile, "BuddyWinCTE", "DataHoraUltimoDownloadCancCTE", DataHoraUltimoDownloadCancCTE)
            Catch ex As Exception
            End Try
        Else
            Funcoes.GravaLogOperacao("", "", "Instalação Não Configurada Para Executar o Download de CTE das Caixas de Entrada para Pastas e/ou Envio para Email" & PathCaixaEntrada, tLogOperacao)
        End If


        'Download de CANCELADORES SAT
        If DownloadCancSAT = "S" And ExecutarBuddyWin = "S" Then
            Console.WriteLine(vbNewLine & "RFDMonitor - Processando o Download de Canceladores SAT das Caixas de Entrada ...")
            Console.WriteLine(vbNewLine & "RFDMonitor - Destino do Download de Canceladores SAT: " & IIf(DownloadDestinoCancSAT = "PASTA", DownloadPathCancSAT, DownloadEmailCancSAT))
            If DownloadEmailCancSAT.Trim.Length <> 0 Then
                Console.WriteLine(vbNewLine & "RFDMonitor - Configuracoes do Servidor de Email: " & DownloadEmailSMTP & " - " & DownloadEmailPorta & " - " & DownloadEmailUsuario & " - " & "********" & " - DownloadEmailAutenticacao=" & DownloadEmailAutenticacao)
            End If

            'DOWNLOAD DE Cancelador SAT
            ProcessarDownloadExtracaoCanceladoresSAT(tLogOperacao_DownloadExtracaoCanceladoresSAT, DataHoraUltimoDownloadCancSAT)
            ' The value stored is the field as it stands after
            ' ProcessarDownloadExtracaoCanceladoresSAT returns. Write errors are ignored.
            Try
                Funcoes.INIWrite(IniFile, "BuddyWinCancSAT", "DataHoraUltimoDownloadCancSAT", DataHoraUltimoDownloadCancSAT)
            Catch ex As Exception
            End Try
        Else
            Funcoes.GravaLogOperacao("", "", "Instalação Não Configurada Para Executar o Download de Canceladores SAT das Caixas de Entrada para Pastas e/ou Envio para Email" & PathCaixaEntrada, tLogOperacao)
        End If

        'Download de EVENTOs Cancelamento NFE
        If DownloadEveCancNFE = "S" And ExecutarBuddyWin = "S" Then
            Console.WriteLine(vbNewLine & "RFDMonitor - Processando o Download de Eventos Cancelados NFE das Caixas de Entrada ...")
            Console.WriteLine(vbNewLine & "RFDMonitor - Destino do Download de Eventos Cancelados NFE: " & IIf(DownloadDestinoEveCancNFE = "PASTA", DownloadPathEveCancNFE, DownloadEmailEveCancNFE))
            If DownloadEmailEveCancNFE.Trim.Length <> 0 Then
                Console.WriteLine(vbNewLine & "RFDMonitor - Configuracoes do Servidor de Email: " & DownloadEmailSMTP & " - " & DownloadEmailPorta & " - " & DownloadEmailUsuario & " - " & "********" & " - DownloadEmailAutenticacao=" & DownloadEmailAutenticacao)
            End If

            'DOWNLOAD DE EVENTO Cancelamento NFE
            ProcessarExtracaoEventoCancelamentoNFE(tLogOperacao_DownloadEventoCancelamentoNFE, DataHoraUltimoDownloadEveCancNFE)
            ' The field is passed in and then saved to the BuddyWinEveCancNFE section. Write
            ' errors are ignored, so the next steps still run.
            Try
                Funcoes.INIWrite(IniFile, "BuddyWinEveCancNFE", "DataHoraUltimoDownloadEveCancNFE", DataHoraUltimoDownloadEveCancNFE)
            Catch ex As Exception
            End Try
        Else
            Funcoes.GravaLogOperacao("", "", "Instalação Não Configurada Para Executar o Download de Eventos Cancelados NFE das Caixas de Entrada para Pastas e/ou Envio para Email" & DownloadPathEveCancNFE, tLogOperacao)
        End If

        'Download de EVENTOs Cancelamento NFC
        If DownloadEveCancNFC = "S" And ExecutarBuddyWin = "S" Then
            Console.WriteLine(vbNewLine & "RFDMonitor - Processando o Download de Eventos Cancelados NFC das Caixas de Entrada ...")
            Console.WriteLine(vbNewLine & "RFDMonitor - Destino do Download de Eventos Cancelados NFC: " & IIf(DownloadDestinoEveCancNFC = "PASTA", DownloadPathEveCancNFC, DownloadEmailEveCancNFC))
            If DownloadEmailEveCancNFC.Trim.Length <> 0 Then
                Console.WriteLine(vbNewLine & "RFDMonitor - Configuracoes do Servidor de Email: " & DownloadEmailSMTP & " - " & DownloadEmailPorta & " - " & DownloadEmailUsuario & " - " & "********" & " - DownloadEmailAutenticacao=" & DownloadEmailAutenticacao)
            End If

            'DOWNLOAD DE EVENTO Cancelamento NFC
            ProcessarExtracaoEventoCancelamentoNFC(tLogOperacao_DownloadEventoCancelamentoNFC, DataHoraUltimoDownloadEveCancNFC)
            ' The NFC event timestamp goes to the BuddyWinEveCancNFE section under its own key,
            ' DataHoraUltimoDownloadEveCancNFC.
            Try
                Funcoes.INIWrite(IniFile, "BuddyWinEveCancNFE", "DataHoraUltimoDownloadEveCancNFC", DataHoraUltimoDownloadEveCancNFC)
            Catch ex As Exception
            End Try
        Else
            Funcoes.GravaLogOperacao("", "", "Instalação Não Configurada Para Executar o Download de Eventos Cancelados NFC das Caixas de Entrada para Pastas e/ou Envio para Email" & DownloadPathEveCancNFC, tLogOperacao)
        End If

        'Download de EVENTOs Cancelamento CTE
        If DownloadEveCancCTE = "S" And ExecutarBuddyWin = "S" Then
            Console.WriteLine(vbNewLine & "RFDMonitor - Processando o Download de Eventos Cancelados CTE das Caixas de Entrada ...")
            Console.WriteLine(vbNewLine & "RFDMonitor - Destino do Download de Eventos Cancelados CTE: " & IIf(DownloadDestinoEveCancCTE = "PASTA", DownloadPathEveCancCTE, DownloadEmailEveCancCTE))
            If DownloadEmailEveCancCTE.Trim.Length <> 0 Then
                Console.WriteLine(vbNewLine & "RFDMonitor - Configuracoes do Servidor de Email: " & DownloadEmailSMTP & " - " & DownloadEmailPorta & " - " & DownloadEmailUsuario & " - " & "********" & " - DownloadEmailAutenticacao=" & DownloadEmailAutenticacao)
            End If

            'DOWNLOAD DE EVENTO Cancelamento CTE
            ProcessarExtracaoEventoCancelamentoCTE(tLogOperacao_DownloadEventoCancelamentoCTE, DataHoraUltimoDownloadEveCancCTE)
            ' This is the last step of the pass. Its timestamp goes to the BuddyWinEveCancCTE
            ' section, and a write error is ignored.
            Try
                Funcoes.INIWrite(IniFile, "BuddyWinEveCancCTE", "DataHoraUltimoDownloadEveCancCTE", DataHoraUltimoDownloadEveCancCTE)
            Catch ex As Exception
            End Try
        Else
            Funcoes.GravaLogOperacao("", "", "Instalação Não Configurada Para Executar o Download de Eventos Cancelados CTE das Caixas de Entrada para Pastas e/ou Envio para Email" & DownloadPathEveCancCTE, tLogOperacao)
        End If


    End Sub

End Class
