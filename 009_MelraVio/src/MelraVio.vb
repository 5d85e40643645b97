' Runs one batch pass of a console robot: it reads its settings from an INI file in the
' application folder, checks that the configured centralizer is registered and active, resolves
' the connection strings for the central, centralizer and SPED databases, and then runs each
' enabled synchronisation step in a fixed order. Main drives the whole pass and hands the optional
' external-view steps to Processar_Malditas_Views_Dormenia, while PingarAtualizaValdaNoMonitor
' reports progress after each step. The module-level fields hold the log file name, connection
' strings and the table of SPED bases that these methods share, so Main must fill them before the
' other two run. A Boolean flag, cleared by any step that reports failure, decides whether the
' central last-sync timestamp moves forward at the end, while several steps also keep their own
' timestamps in the INI file.
Option Strict Off

Imports System.IO

Module MelraVio

    ''' <summary>
    ''' Read from the RFDSINC section in Main and sent with every monitor ping; it stays empty until
    ''' Main has loaded the INI.
    ''' </summary>
    Public IDServidorAPP As String = ""

    ''' <summary>
    ''' One shared helper instance does all logging, INI reads and writes, and connection lookups
    ''' for Main and the two private subs.
    ''' </summary>
    Dim Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes

#Region "Declaração de Variáveis ..."
    'Variáveis DS Processo
    Dim IniFile As String = AppDomain.CurrentDomain.BaseDirectory() & "TORROREX.INI"
    ''' <summary>
    ''' Daily log file name, set at the start of Main as yyyyMMdd followed by a fixed suffix, so
    ''' every run on the same day appends to the same file; every helper call in the module writes
    ''' to it.
    ''' </summary>
    Public ArquivoLogOperacao As String = ""
    ''' <summary>
    ''' Filled once in Main from PopulaTabelaBasesSPEDFilhas and then handed to most sync classes;
    ''' each NomeDatabaseSPED value in it is wrapped in square brackets before any step uses it.
    ''' </summary>
    Private TabelaBasesSPED As New DataTable
    ''' <summary>
    ''' Identification of the inbox whose products are synced; it is a query parameter in Main, is
    ''' passed to every sync class and is the key of the final timestamp update.
    ''' </summary>
    Public CaixaEntradaBaseRelacionaProduto As String = ""
    ''' <summary>
    ''' Identification of the mandatory inbox; it drives the SPED connection lookup, the tax flags,
    ''' GrupoEconomico and every external connection string lookup.
    ''' </summary>
    Public CaixaEntradaMandatoria As String = ""

    'Ambiente SPED
    Private NomeDatabaseSPED As String = ""
    ''' <summary>
    ''' Set from DescobreConexaoSPEDCaixaEntrada; an empty value stops the run, and each external
    ''' step checks it again before building its sync object.
    ''' </summary>
    Private ConnectionStringSPED As String = ""
    Private NomeDatabaseINVENTARIO = ""
    Private ConnectionStringINVENTARIO As String = ""
    Private IPServidorSPED As String = ""
    ''' <summary>
    ''' Built before the Try block and used for the authorisation query, the base inventory, the
    ''' final timestamp update and every monitor ping, so it is already set when Finally runs.
    ''' </summary>
    Private ConnectionStringMYGASGER As String = ""
    ''' <summary>
    ''' Derived from the authorised centralizer row; the tax flag, GrupoEconomico and SAT steps all
    ''' read through this connection.
    ''' </summary>
    Private ConnectionStringCENTRALIZADOR As String = ""
    ''' <summary>
    ''' Passed as is to RetornaProviderDatabaseMYGASGER; nothing in this module changes it from N.
    ''' </summary>
    Private LogadoAmbienteHomologacao As String = "N"
#End Region

    '*************************************************************************************************************************
    '* Painel de Controle do Processamento *
    '*************************************************************************************************************************
    Sub Main()

        ' Every switch is kept as text, and a step runs only when its flag equals exactly S; the
        ' comparison is case-sensitive, so a value such as s or Sim turns the step off just as N
        ' does.
        Dim ExecutarCadastroProduto As String = ""
        Dim ExecutarRelacionamentoProdutoEmitente As String = ""
        Dim ExecutarParticipante As String = ""
        Dim ExecutarCadastroProdutoExterno As String = ""
        Dim ExecutarCadastroFamilia As String = ""
        Dim ExecutarR1600Externo As String = ""
        Dim ExecutarNF0Externo As String = ""
        Dim ExecutarContingenciaSAT As String = ""
        Dim SempreSincronizarTodoCadastro As String = ""
        Dim ExecutarNotaServicoExterno As String = ""
        Dim cn As System.Data.OleDb.OleDbCommand
        Dim DataHoraUltimaConsultaExterna As String = ""
        Dim DataHoraUltimaConsultaFamilia As String = ""
        Dim DataHoraUltimaConsulta1600 As String = ""
        Dim DataHoraUltimaConsultaNF0Externa As String = ""
        Dim DataHoraUltimaConsultaNotaServicoExterna As String = ""
        Dim DataHoraUltimaConsultaLegado As String = ""
        Dim UltimoSequencialNFNF0Externa As String = ""
        Dim EmailLogErrosNFNF0Externa As String = ""
        Dim EmailNotaServicoExterno As String = ""
        Dim PathRascunho As String = ""
        Dim PathRascunhoCanceladas As String = ""
        Dim PathArquivoZIP As String = ""
        Dim DataHoraUltimaExecucaoSAT As String = ""
        Dim ExecutarParamFiscDePara As String = ""
        Dim ExecutarSincFeriados As String = ""
        Dim BlueSoftAPIKey As String = ""
        Dim BlueSoftAmbiente As String = ""
        Dim BlueSoftCadastroProduto As String = ""
        Dim BlueSoftDevolverImpostos As String = ""
        Dim BlueSoftDataHoraUltimaExecucaoProdutos As String
        Dim BlueSoftDataHoraUltimaExecucaoImpostos As String
        Dim FTPEndereco As String = ""
        Dim FTPUsuario As String = ""
        Dim FTPSenha As String = ""

        '*********************************************
        '* Definindo log de Operacao  *
        '*********************************************
        ArquivoLogOperacao = Format(Now, "yyyyMMdd") & "_LogOperacaoMelraVio.txt"
        ' The start time captured here labels both the opening and the closing log lines of this
        ' run, so the two can be matched inside a shared daily log.
        Dim str As String = Format(Now, "HH:mm:ss")
        Funcoes.GravaLogOperacao("", "", vbCrLf & "===== INICIO - " & str & " =====================================", ArquivoLogOperacao)

        'Volumetria
        Volumetria.Inicio()

        Console.WriteLine(vbCrLf & "TORROREXMonitor - MelraVio as:  " & str & " - em Andamento - versão: " & TORROREXFuncoes.Diversos.VersaoExecutavel() & " ...")
        Funcoes.GravaLogOperacao("", "", "TORROREXMonitor - MelraVio Iniciado e em Andamento - versão: " & TORROREXFuncoes.Diversos.VersaoExecutavel() & " ...", ArquivoLogOperacao)

        ' Forces pt-BR with a day-first short date pattern on this thread, because the INI
        ' timestamps are written with Format as dd/MM/yyyy text and read back with CDate, which
        ' parses by the current culture; under a month-first culture the same text would be read
        ' with day and month swapped or rejected.
        Dim CULTURAATUAL As Globalization.CultureInfo = New Globalization.CultureInfo("pt-BR")
        CULTURAATUAL.DateTimeFormat.ShortDatePattern = "dd/MM/yyyy"
        System.Threading.Thread.CurrentThread.CurrentCulture = CULTURAATUAL
        System.Threading.Thread.CurrentThread.CurrentUICulture = CULTURAATUAL

        Dim FormatoData As String = System.Threading.Thread.CurrentThread.CurrentCulture.DateTimeFormat.ShortDatePattern
        ' Both the Portuguese and the English spelling of the pattern letters are accepted after
        ' upper-casing; any other pattern logs the reason and ends Main before the INI is even
        ' opened.
        If (FormatoData.Trim.ToUpper <> "DD/MM/AAAA" And FormatoData.Trim.ToUpper <> "DD/MM/YYYY") Then
            Dim MsgErro As String = "As Opções de Data no Windows no 'Painel de Controle / Regional Settings' estão Inválidas."
            MsgErro = MsgErro & vbCrLf & "O Formato Atual Configurado é: " & FormatoData
            MsgErro = MsgErro & vbCrLf & "O Formato deve ser: dd/MM/aaaa (ou dd/MM/yyyy se seu Windows é Ingles)"
            MsgErro = MsgErro & vbCrLf & "Execução sendo Abortada"
            Funcoes.GravaLogOperacao("", "", MsgErro, ArquivoLogOperacao)
            Exit Sub
        End If

        ' Counts every process named MelraVio, this one included, so a count above one means
        ' another instance is running. Renaming the executable switches this guard off. Two
        ' instances started together can both see 2 and both exit.
        Dim NProcess As Integer = 0
        ' Reading a process that exits during the enumeration raises InvalidOperationException; it
        ' is ignored, so that process is simply left out of the count.
        For Each p As Process In Process.GetProcesses
            Try
                If p.ProcessName.ToUpper.Trim = "MELRAVIO" Then
                    NProcess = NProcess + 1
                End If
            Catch ex As InvalidOperationException
            End Try
        Next
        Funcoes.GravaLogOperacao("", "", "Qtde de Intâncias do MelraVio.exe encontrado processando foi de: " & CStr(NProcess), ArquivoLogOperacao)
        ' Ends quietly with a log line; as this happens before the Try block, no monitor ping and
        ' no end-of-run lines are written.
        If (NProcess > 1) Then
            Funcoes.GravaLogOperacao("", "", "Execução Interrompida pois foram encontradas " & CStr(NProcess) & " de Intancias do JalroTo.exe", ArquivoLogOperacao)
            Exit Sub
        End If

        ' The INI file is looked up in the application's base directory; this check sits outside
        ' the Try, so a missing file ends the process with an unhandled exception instead of a
        ' logged error.
        If Not File.Exists(IniFile) Then
            Throw New Exception("Arquivo INI " & IniFile & " Não Localizado.")
        End If

        ' The RFDMONITORSERVICES section supplies the central server name and the centralizer
        ' code; the last argument of each INIRead is the value used when the key is absent.
        Dim ServidorCelera As String = Funcoes.INIRead(IniFile, "RFDMONITORSERVICES", "ServidorCelera", "db.central.example")
        Dim CodigoEscritorio As String = Trim(Funcoes.INIRead(IniFile, "RFDMONITORSERVICES", "Centralizador", ""))
        Dim ServidorLocal As String = Funcoes.INIRead(IniFile, "RFDMONITORSERVICES", "ServidorLocal", "")
        Dim PortaIP As String = Funcoes.INIRead(IniFile, "RFDMONITORSERVICES", "PortaIP", "")

        CaixaEntradaBaseRelacionaProduto = Trim(Funcoes.INIRead(IniFile, "RFDSINC", "CaixaEntradaBaseRelacionaProduto", ""))
        CaixaEntradaMandatoria = Trim(Funcoes.INIRead(IniFile, "RFDSINC", "CaixaEntradaMandatoria", ""))
        IDServidorAPP = Trim(Funcoes.INIRead(IniFile, "RFDSINC", "IDServidorAPP", ""))
        ' SempreSincronizarTodoCadastro defaults to N while every key whose name starts with
        ' Executar defaults to S, so an INI without these keys runs every Executar step
        ' incrementally.
        SempreSincronizarTodoCadastro = Trim(Funcoes.INIRead(IniFile, "RFDSINC", "SempreSincronizarTodoCadastro", "N"))
        ExecutarCadastroProduto = Trim(Funcoes.INIRead(IniFile, "RFDSINC", "ExecutarCadastroProduto", "S"))
        ExecutarParticipante = Trim(Funcoes.INIRead(IniFile, "RFDSINC", "ExecutarParticipante", "S"))
        ExecutarRelacionamentoProdutoEmitente = Trim(Funcoes.INIRead(IniFile, "RFDSINC", "ExecutarRelacionamentoProdutoEmitente", "S"))
        ExecutarCadastroProdutoExterno = Trim(Funcoes.INIRead(IniFile, "RFDSINC", "ExecutarCadastroProdutoExterno", "S"))
        DataHoraUltimaConsultaExterna = Trim(Funcoes.INIRead(IniFile, "RFDSINC", "DataHoraUltimaConsultaExterna", ""))
        DataHoraUltimaConsultaLegado = Trim(Funcoes.INIRead(IniFile, "RFDSINCLEGADO", "DataHoraUltimaConsultaLegado", ""))
        ExecutarCadastroFamilia = Trim(Funcoes.INIRead(IniFile, "RFDSINC", "ExecutarCadastroFamilia", "S"))
        ' Timestamp keys are kept as day-first text; the defaults give a fixed starting point for
        ' a first run, and the steps further down rewrite their own key once they have finished.
        DataHoraUltimaConsultaFamilia = Trim(Funcoes.INIRead(IniFile, "RFDSINC", "DataHoraUltimaConsultaFamilia", "01/12/2018 00:00:00"))

        ExecutarNotaServicoExterno = Trim(Funcoes.INIRead(IniFile, "RFDSINC", "ExecutarNotaServicoExterno", "S"))
        DataHoraUltimaConsultaNotaServicoExterna = Trim(Funcoes.INIRead(IniFile, "RFDSINC", "DataHoraUltimaConsultaNotaServicoExterna", "01/10/2016 00:00:00"))
        EmailNotaServicoExterno = Trim(Funcoes.INIRead(IniFile, "RFDSINC", "EmailNotaServicoExterno", ""))

        ExecutarR1600Externo = Trim(Funcoes.INIRead(IniFile, "RFDSINC", "ExecutarR1600Externo", "S"))
        DataHoraUltimaConsulta1600 = Trim(Funcoes.INIRead(IniFile, "RFDSINC", "DataHoraUltimaConsulta1600", "01/10/2016 00:00:00"))

        ExecutarNF0Externo = Trim(Funcoes.INIRead(IniFile, "RFDSINC", "ExecutarNF0Externo", "S"))
        DataHoraUltimaConsultaNF0Externa = Trim(Funcoes.INIRead(IniFile, "RFDSINC", "DataHoraUltimaConsultaNF0Externa", "01/10/2016 00:00:00"))
        ' Starts at 0 when absent; after a NF0 pass that returns True, the value the sync object
        ' ends with is written back to this key.
        UltimoSequencialNFNF0Externa = Trim(Funcoes.INIRead(IniFile, "RFDSINC", "UltimoSequencialNFNF0Externa", "0"))
        EmailLogErrosNFNF0Externa = Trim(Funcoes.INIRead(IniFile, "RFDSINC", "EmailLogErrosNFNF0Externa", ""))

        'Contingencia SAT
        ExecutarContingenciaSAT = Trim(Funcoes.INIRead(IniFile, "RFDCONTINGENCIASAT", "ExecutarContingenciaSAT", "S"))
        ' The draft folders, zip folder and FTP settings are handed unchanged to the SAT sync
        ' object, while DataUltimaExecucao limits that step to one run per calendar day.
        PathRascunho = Trim(Funcoes.INIRead(IniFile, "RFDCONTINGENCIASAT", "PathRascunho", ""))
        PathRascunhoCanceladas = Trim(Funcoes.INIRead(IniFile, "RFDCONTINGENCIASAT", "PathRascunhoCanceladas", ""))
        PathArquivoZIP = Trim(Funcoes.INIRead(IniFile, "RFDCONTINGENCIASAT", "PathArquivoZIP", ""))
        DataHoraUltimaExecucaoSAT = Trim(Funcoes.INIRead(IniFile, "RFDCONTINGENCIASAT", "DataUltimaExecucao", "01/10/2016 00:00:00"))
        FTPEndereco = Trim(Funcoes.INIRead(IniFile, "RFDCONTINGENCIASAT", "FTPEndereco", ""))
        FTPUsuario = Trim(Funcoes.INIRead(IniFile, "RFDCONTINGENCIASAT", "FTPUsuario", ""))
        FTPSenha = Trim(Funcoes.INIRead(IniFile, "RFDCONTINGENCIASAT", "FTPSenha", ""))

        ExecutarParamFiscDePara = Trim(Funcoes.INIRead(IniFile, "RFDSINC", "ExecutarParamFiscDePara", "S"))

        ExecutarSincFeriados = Trim(Funcoes.INIRead(IniFile, "RFDSINC", "ExecutarSincFeriados", "S"))


        BlueSoftAPIKey = Trim(Funcoes.INIRead(IniFile, "RFDSINC", "BlueSoftAPIKey", ""))
        ' BlueSoftAmbiente defaults to H and both BlueSoft switches to N, so the two BlueSoftStart
        ' steps stay off unless switched on and an API key is also present.
        BlueSoftAmbiente = Trim(Funcoes.INIRead(IniFile, "RFDSINC", "BlueSoftAmbiente", "H"))
        BlueSoftCadastroProduto = Trim(Funcoes.INIRead(IniFile, "RFDSINC", "BlueSoftCadastroProduto", "N"))
        BlueSoftDevolverImpostos = Trim(Funcoes.INIRead(IniFile, "RFDSINC", "BlueSoftDevolverImpostos", "N"))
        BlueSoftDataHoraUltimaExecucaoProdutos = Trim(Funcoes.INIRead(IniFile, "RFDSINC", "BlueSoftDataHoraUltimaExecucaoProdutos", "13/05/2020 00:00:00"))
        BlueSoftDataHoraUltimaExecucaoImpostos = Trim(Funcoes.INIRead(IniFile, "RFDSINC", "BlueSoftDataHoraUltimaExecucaoImpostos", "13/05/2020 00:00:00"))

        ' cx carries the authorisation and inbox queries, and cxa is opened only for the final
        ' timestamp update; the single command cn is moved between them by setting its Connection.
        Dim cx As New System.Data.OleDb.OleDbConnection
        Dim cxa As New System.Data.OleDb.OleDbConnection
        cn = New OleDb.OleDbCommand
        Dim StrSql As String = ""
        cn.Connection = cxa
        ' A CommandTimeout of 0 lets the OLE DB command wait without a time limit, for this and
        ' every later query on cn.
        cn.CommandTimeout = 0
        Dim dtrTMP As System.Data.OleDb.OleDbDataReader = Nothing

        ' Resolved before the Try, so the ping in Finally can use this connection even when a
        ' later step fails.
        ConnectionStringMYGASGER = Funcoes.RetornaProviderDatabaseMYGASGER(ServidorCelera, "MelraVio", LogadoAmbienteHomologacao)
        ' Stays N unless the active inbox query below returns a row; it gates the CFOP rule step.
        Dim TSPED As String = "N"

        ' Every parameter of the run is logged; the API key and the FTP password appear as
        ' asterisks when set and as empty text when blank.
        Funcoes.GravaLogOperacao("", "", "Parametros Desta Execução -  CaixaEntradaBaseRelacionaProduto: " & CaixaEntradaBaseRelacionaProduto, ArquivoLogOperacao)
        Funcoes.GravaLogOperacao("", "", "Parametros Desta Execução -  CaixaEntradaMandatoria: " & CaixaEntradaMandatoria, ArquivoLogOperacao)
        Funcoes.GravaLogOperacao("", "", "Parametros Desta Execução -  SempreSincronizarTodoCadastro: " & SempreSincronizarTodoCadastro, ArquivoLogOperacao)
        Funcoes.GravaLogOperacao("", "", "Parametros Desta Execução -  ExecutarCadastroProduto: " & ExecutarCadastroProduto, ArquivoLogOperacao)
        Funcoes.GravaLogOperacao("", "", "Parametros Desta Execução -  ExecutarRelacionamentoProdutoEmitente: " & ExecutarRelacionamentoProdutoEmitente, ArquivoLogOperacao)
        Funcoes.GravaLogOperacao("", "", "Parametros Desta Execução -  ExecutarParticipante: " & ExecutarParticipante, ArquivoLogOperacao)
        Funcoes.GravaLogOperacao("", "", "Parametros Desta Execução -  ExecutarCadastroProdutoExterno: " & ExecutarCadastroProdutoExterno, ArquivoLogOperacao)
        Funcoes.GravaLogOperacao("", "", "Parametros Desta Execução -  ExecutarNotaServicoExterno: " & ExecutarNotaServicoExterno, ArquivoLogOperacao)

        Funcoes.GravaLogOperacao("", "", "Parametros Desta Execução -  BlueSoftAPIKey: " & If(BlueSoftAPIKey.Length = 0, "", "********"), ArquivoLogOperacao)
        Funcoes.GravaLogOperacao("", "", "Parametros Desta Execução -  BlueSoftAmbiente: " & BlueSoftAmbiente, ArquivoLogOperacao)
        Funcoes.GravaLogOperacao("", "", "Parametros Desta Execução -  BlueSoftCadastroProduto: " & BlueSoftCadastroProduto, ArquivoLogOperacao)
        Funcoes.GravaLogOperacao("", "", "Parametros Desta Execução -  BlueSoftDevolverImpostos: " & BlueSoftDevolverImpostos, ArquivoLogOperacao)
        Funcoes.GravaLogOperacao("", "", "Parametros Desta Execução -  BlueSoftDataHoraUltimaExecucaoProdutos: " & BlueSoftDataHoraUltimaExecucaoProdutos, ArquivoLogOperacao)
        Funcoes.GravaLogOperacao("", "", "Parametros Desta Execução -  BlueSoftDataHoraUltimaExecucaoImpostos: " & BlueSoftDataHoraUltimaExecucaoImpostos, ArquivoLogOperacao)

        Funcoes.GravaLogOperacao("", "", "Parametros Desta Execução -  ExecutarParamFiscDePara: " & ExecutarParamFiscDePara, ArquivoLogOperacao)

        Funcoes.GravaLogOperacao("", "", "Parametros Desta Execução -  ExecutarContingenciaSAT: " & ExecutarContingenciaSAT, ArquivoLogOperacao)
        Funcoes.GravaLogOperacao("", "", "Parametros Desta Execução -  FTPEndereco: " & FTPEndereco, ArquivoLogOperacao)
        Funcoes.GravaLogOperacao("", "", "Parametros Desta Execução -  FTPUsuario: " & FTPUsuario, ArquivoLogOperacao)
        Funcoes.GravaLogOperacao("", "", "Parametros Desta Execução -  FTPSenha: " & If(FTPSenha.Length = 0, "", "********"), ArquivoLogOperacao)

        Try

            ' The run stops here only when all ten listed switches are N; ExecutarCadastroFamilia,
            ' ExecutarParamFiscDePara and ExecutarSincFeriados are not part of this test. The Exit
            ' Sub still passes through Finally, which pings the monitor and writes the end lines.
            If (ExecutarCadastroProduto = "N") And _
                (ExecutarRelacionamentoProdutoEmitente = "N") And _
                (ExecutarParticipante = "N") And _
                (ExecutarCadastroProdutoExterno = "N") And _
                (ExecutarNotaServicoExterno = "N") And _
                (ExecutarContingenciaSAT = "N") And _
                (ExecutarR1600Externo = "N") And _
                (ExecutarNF0Externo = "N") And _
                (BlueSoftCadastroProduto = "N") And _
                (BlueSoftDevolverImpostos = "N") Then
                Funcoes.GravaLogOperacao("", "", "Nenhum parâmetro de processamento habilitado" & SempreSincronizarTodoCadastro, ArquivoLogOperacao)
                Exit Sub
            End If

            ' ******************************************************************************************
            ' *** Verificando Autorização de Acesso ao Escritorio/Centralizador ***
            ' ******************************************************************************************
            Funcoes.GravaLogOperacao("", "", vbCrLf & "===================== >>>>>>>>>>>>", ArquivoLogOperacao)
            Funcoes.GravaLogOperacao("", "", "Verificando as Permissões do Centralizador ...", ArquivoLogOperacao)
            Console.WriteLine(vbCrLf & "Verificando as Permissões do Centralizador ...")
            ' The central database connection is opened here and stays open on cx until Finally
            ' closes it.
            cx.ConnectionString = ConnectionStringMYGASGER

            If cx.State = ConnectionState.Closed Then
                cx.Open()
            End If

            ' Looks up the centralizer by its Identificacao, treating a null TipoRegistro as type
            ' C. OLE DB binds the ? markers by position, so the parameter names added below are
            ' only labels and the order of the AddWithValue calls must match the order of the
            ' markers.
            StrSql = "select c.TipoBase, c.SenhaAdmin, OrigemCliente = isnull(c.OrigemCliente,'')," & _
                     "c.ServidorLocalRemoto," & _
                     "c.PortaIP," & _
                     "StatusCentralizador = c.status," & _
                     "NomeCentralizador = c.nome" & _
                     " from TORROREXCentralizador c (nolock)"

            StrSql = StrSql & " where c.Identificacao = ?"
            StrSql = StrSql & " AND isnull(c.TipoRegistro,'C') = 'C'"
            cn.Connection = cx
            cn.CommandTimeout = 0
            cn.CommandText = StrSql
            cn.Parameters.Clear()
            cn.Parameters.AddWithValue("@Identificacao", CodigoEscritorio)

            dtrTMP = cn.ExecuteReader()
            ' No matching row means the code is not registered as a centralizer; status M gives a
            ' maintenance message and any status other than A is refused. Each case throws into
            ' the outer Catch, which logs the message.
            If dtrTMP.Read = False Then
                Throw New Exception("Voce Não Está Autorizado a Transmitir para Este Escritorio/Centralizador")
            Else
                If dtrTMP.Item("StatusCentralizador") = "M" Then
                    Throw New Exception("Desculpe! A Base de Dados do Centralizador se encontra neste momento em Manutenção/Upgrade." & vbCrLf & vbCrLf & "Tente conexão mais tarde ou entre em contato com o Departamento de Suporte para previsão de conclusão dos trabalhos de Manutenção/Upgrade!")
                End If
                If dtrTMP.Item("StatusCentralizador") <> "A" Then
                    Throw New Exception("Centralizador Nao Está Ativo para Utilizar o Sistema!")
                End If
            End If

            ' ******************************************************************************************
            ' *** Identificando a String de Conexão ao Database do Centralizador ***
            ' ******************************************************************************************

            Funcoes.GravaLogOperacao("", "", "Identificando a String de Conexão ao Database do Centralizador ...", ArquivoLogOperacao)
            ' The connection details must be read from the current row before the reader is closed
            ' on the next line, and the reader has to be closed before cn can run another query on
            ' the same connection.
            ConnectionStringCENTRALIZADOR = Funcoes.RetornaProviderDatabaseCentralizador(CodigoEscritorio, dtrTMP("TipoBase").ToString.Trim, dtrTMP("ServidorLocalRemoto").ToString.Trim, dtrTMP("PortaIP").ToString.Trim, "Robo-MelraVio", "", "")

            dtrTMP.Close()

            ' *** Identificando se a CaixaEntradaBaseRelacionaProduto foi disponibilizada para utilização ***
            StrSql = "select   TSPED = isnull(TSPED, 'N'),"
            ' Reads the TSPED flag of the active inbox, with null read as N. If several active
            ' rows match, the last one read wins; with none, TSPED keeps its initial N.
            StrSql = StrSql & "   SPED = isnull(SPED, 'N') "
            StrSql = StrSql & "   from    TORROREXCaixaEntrada (nolock)"
            StrSql = StrSql & "   where   isnull(Identificacao,'') = ?"
            StrSql = StrSql & "   AND     Status = 'A'"
            cn.CommandText = StrSql
            cn.Parameters.Clear()
            cn.Parameters.AddWithValue("@Identificacao", CaixaEntradaBaseRelacionaProduto)
            dtrTMP = cn.ExecuteReader()
            Do While dtrTMP.Read()
                TSPED = dtrTMP("TSPED")
            Loop
            dtrTMP.Close()

            '*****************************************************************************************
            '* Identificando a String de Conexão a Base SPED de Origem dos dados *
            '*****************************************************************************************

            Dim MaquinaLocal As System.Net.IPHostEntry = System.Net.Dns.GetHostEntry(System.Net.Dns.GetHostName)
            ' Takes the first dot-separated label of the DNS host name, so host.domain gives host.
            Dim hostx = MaquinaLocal.HostName
            Dim arrUrl() As String = hostx.Split(".")
            Dim NomeMaquinaLocal As String = arrUrl(0).Trim

            Dim NomeAplicacao As String = "TORROREXMonitorConsole".ToUpper
            Funcoes.GravaLogOperacao("", "", "Identificando a String de Conexão a Base SPED da CaixaEntradaMandatoria: " & CaixaEntradaMandatoria & " na conexão " & ConnectionStringMYGASGER, ArquivoLogOperacao)

            Dim BaseAusente As String = ""
            Dim BaseTipoSPED As String = ""  'Sinalizar no Lugar Certo

            ' BaseAusente and BaseTipoSPED start empty and are passed in together with the SPED
            ' server and database fields; the returned text is the SPED connection string, and an
            ' empty result aborts the run through the outer Catch.
            ConnectionStringSPED = Funcoes.DescobreConexaoSPEDCaixaEntrada(ConnectionStringMYGASGER, NomeAplicacao, IPServidorSPED, NomeDatabaseSPED, CaixaEntradaMandatoria, CodigoEscritorio, True, BaseAusente, BaseTipoSPED)

            If ConnectionStringSPED.Length = 0 Then
                Throw New Exception("String de Conexão não definida para a Base Sped.")
            End If

            ' *** Identificando as Flags Tributarias da Base SPED de Origem dos dados ***
            Funcoes.GravaLogOperacao("", "", "Identificando as Flags Tributarias da Base SPED da CaixaEntradaMandatoria ...", ArquivoLogOperacao)
            Dim ExecutarSTSimples As String = ""
            Dim ExecutarSTLucroPresumido As String = ""
            Dim ExecutarSTSimplesClass As String = ""
            Dim TemCaixaEntradaDeSegundoPlano As String = ""
            Dim AtualizarRelacionamentoProduto As String = ""
            Dim AtualizarCestaBasica As String = ""
            Dim AtualizarSomenteProdutosDosEstoques As String = ""
            Dim AtualizarSomenteProdutosVendidos As String = ""
            Dim AtualizarSomenteProdutosAtivos As String = ""
            Dim ParticipanteNomeArquivo As String = ""

            Funcoes.RecuperaFlagsTributarias(ConnectionStringCENTRALIZADOR, CaixaEntradaMandatoria, ExecutarSTSimples, ExecutarSTLucroPresumido, ExecutarSTSimplesClass, CaixaEntradaBaseRelacionaProduto, TemCaixaEntradaDeSegundoPlano, AtualizarRelacionamentoProduto, AtualizarCestaBasica, AtualizarSomenteProdutosDosEstoques, AtualizarSomenteProdutosVendidos, AtualizarSomenteProdutosAtivos, True, ParticipanteNomeArquivo)
            ' ******************************************************************************************
            ' *** FIM: Tratando as Flags Tributarias da Base SPED de Origem dos dados ***
            ' ******************************************************************************************

            'Grupo Economico da base mandatoria
            Dim GrupoEconomico As String = ""
            ' GrupoEconomico is looked up from the centralizer database and later passed both to
            ' the external view step and to the SAT base list.
            Funcoes.RecuperaGrupoEconomico(ConnectionStringCENTRALIZADOR, CaixaEntradaMandatoria, GrupoEconomico)

            '***************************************************************************************************************
            '* Ciencia do Robo - Gestao do Barramento - Gestao de Status do Robo *
            '***************************************************************************************************************
            Funcoes.GravaLogOperacao("", "", "Verificando Status do ROBO MelraVio dando Ciencia do Status ...", ArquivoLogOperacao)
            Dim OrdemInterrupcao As String = ""
            Dim DataHoraUltimaSincronizacaoCaixaEntrada As String = ""
            Dim DataHoraProximaSincronizacaoCaixaEntrada As String = ""
            Dim AwsIP As String = ""
            ' Reports the robot state for the relationship inbox on the SPED connection and
            ' returns any pending order in OrdemInterrupcao; an order of D ends the run on the
            ' next lines, still passing through Finally.
            Funcoes.GestaoStatusMelraVio(ConnectionStringSPED, CaixaEntradaBaseRelacionaProduto, "O", OrdemInterrupcao, DataHoraUltimaSincronizacaoCaixaEntrada, DataHoraProximaSincronizacaoCaixaEntrada, AwsIP, "")

            If OrdemInterrupcao = "D" Then
                Funcoes.GravaLogOperacao("", "", "Robo Interrompido pelo Usuário através de Comando da Tela de Sincronização  ...", ArquivoLogOperacao)
                Exit Sub
            End If

            Funcoes.GravaLogOperacao("", "", "Não Detectado Ordem de Interrupção por parte do Usuário através de Comando da Tela de Sincronização...", ArquivoLogOperacao)

            ' ***************************************************************
            '* Identificando Caixas de Entradas e a Data/Hora da Ultima Sincronizacao *
            ' ***************************************************************
            Funcoes.GravaLogOperacao("", "", "Identificando Caixas de Entradas e a Data/Hora da Ultima Sincronizacao ...", ArquivoLogOperacao)
            Dim TabelasTMP As New DataSet
            ' Starts at one day before now and is passed to PopulaTabelaBasesSPEDFilhas together
            ' with DataHoraInicialTrabalho; the pair is then logged and passed on to the sync
            ' steps, and DataHoraInicialTrabalho is what the final update stores as the new
            ' last-sync time.
            Dim UltimaSincronizacaoCaixaEntrada As Date = Now.AddDays(-1)
            Dim DataHoraInicialTrabalho As Date

            Funcoes.PopulaTabelaBasesSPEDFilhas(ConnectionStringMYGASGER, CaixaEntradaMandatoria, CaixaEntradaBaseRelacionaProduto, TabelasTMP, UltimaSincronizacaoCaixaEntrada, DataHoraInicialTrabalho)
            Funcoes.GravaLogOperacao("", "", "Identificado com Sucesso Caixas de Entradas e Data/Hora da Ultima Sincronizacao: " & UltimaSincronizacaoCaixaEntrada, ArquivoLogOperacao)

            ' A copy is kept, so the bracket edits below change only the module's table and not
            ' the dataset returned by the helper.
            TabelaBasesSPED = TabelasTMP.Tables("TabelaBasesSPED").Copy

            For i = 0 To TabelaBasesSPED.Rows.Count - 1
                ' Wraps each database name in square brackets so it can be placed in SQL text as
                ' an identifier even with spaces or reserved words, e.g. Base Loja becomes [Base
                ' Loja]; the loop runs once per run, so names are not wrapped twice.
                TabelaBasesSPED.Rows(i)("NomeDatabaseSPED") = "[" & TabelaBasesSPED.Rows(i)("NomeDatabaseSPED").ToString.Trim & "]"
            Next

            If cxa.State = ConnectionState.Open Then
                cxa.Close()
            End If

            Funcoes.GravaLogOperacao("", "", "Inventariado as Bases SPED das Caixas de Entrada com Sucesso.", ArquivoLogOperacao)

            ' ***************************************************************
            '* Tratar processamento a saber *
            ' ***************************************************************
            Dim AtualizaDataSincronizacao As Boolean = True
            ' FazerPreProcessamentoVWDormenia tells SincProduto2 whether the external view steps
            ' ran first in this pass; AtualizaDataSincronizacao starts True and any step that
            ' returns False clears it.
            Dim FazerPreProcessamentoVWDormenia As Boolean = False

            ' Any one of the five external switches starts the view step; inside it each switch is
            ' checked again, so only the enabled parts run.
            If (ExecutarNF0Externo = "S" Or ExecutarR1600Externo = "S" Or ExecutarCadastroProdutoExterno = "S" Or ExecutarCadastroFamilia = "S" Or ExecutarNotaServicoExterno = "S") Then
                FazerPreProcessamentoVWDormenia = True

                Funcoes.GravaLogOperacao("", "", vbCrLf & "===================== >>>>>>>>>>>>", ArquivoLogOperacao)
                Console.WriteLine(vbCrLf & "Processando View Dormenia")
                Try
                    Processar_Malditas_Views_Dormenia(AtualizaDataSincronizacao,
                                                    ExecutarR1600Externo, DataHoraUltimaConsulta1600,
                                                    DataHoraUltimaConsultaNF0Externa, ExecutarNF0Externo, UltimoSequencialNFNF0Externa, EmailLogErrosNFNF0Externa,
                                                    ExecutarCadastroFamilia, DataHoraUltimaConsultaFamilia,
                                                    ExecutarCadastroProdutoExterno, DataHoraUltimaConsultaExterna,
                                                    ExecutarNotaServicoExterno, DataHoraUltimaConsultaNotaServicoExterna,
                                                    EmailNotaServicoExterno, UltimaSincronizacaoCaixaEntrada, DataHoraInicialTrabalho, GrupoEconomico)

                Catch b As System.Exception
                    ' Only the message is kept when rethrowing, so the outer Catch logs it and
                    ' every later step, including the final timestamp update, is skipped.
                    Throw New Exception(b.Message)
                End Try
            End If

            '*****************************************************************************************************************
            Dim DataHoraAgoraDeInicial As String = Format(System.DateTime.Now, "dd/MM/yyyy HH:mm:ss")
            '*****************************************************************************************************************

            ' ******************************************************************************************
            ' *** Processar Sincronização de Produtos x BlueSoft
            ' ******************************************************************************************
            If (BlueSoftAPIKey.Trim.Length <> 0 And BlueSoftCadastroProduto = "S") Then
                ' DataHoraAgoraDeInicial is captured before the product step starts, so anything
                ' changed while it runs falls inside the next window. The INI key moves forward
                ' only when CadastroProdutosBlueSoftParaEmalote returns True; a False keeps the
                ' old start point and also blocks the final central timestamp update.
                Funcoes.GravaLogOperacao("", "", vbCrLf & "===================== >>>>>>>>>>>>", ArquivoLogOperacao)
                Try
                    Dim BS1 As New BlueSoftStart(BlueSoftAmbiente, BlueSoftAPIKey, ConnectionStringSPED, TabelaBasesSPED, NomeDatabaseSPED, ConnectionStringMYGASGER, ConnectionStringCENTRALIZADOR)
                    If BS1.CadastroProdutosBlueSoftParaEmalote(BlueSoftDataHoraUltimaExecucaoProdutos) = False Then
                        AtualizaDataSincronizacao = False
                    Else
                        Funcoes.INIWrite(IniFile, "RFDSINC", "BlueSoftDataHoraUltimaExecucaoProdutos", DataHoraAgoraDeInicial)
                    End If

                Catch a As System.Exception
                    Throw New Exception(a.Message)

                End Try
            End If


            ' ******************************************************************************************
            ' *** Sincronizar PRODUTO
            ' ******************************************************************************************
            If ExecutarCadastroProduto = "S" Then
                Funcoes.GravaLogOperacao("", "", vbCrLf & "===================== >>>>>>>>>>>>", ArquivoLogOperacao)
                Funcoes.GravaLogOperacao("", "", "Iniciando Processamento da MelraVioProduto() ...", ArquivoLogOperacao)
                Console.WriteLine(vbCrLf & "Iniciando Processamento da MelraVioProduto() ...")

                Dim ClasseSincProduto As New MelraVioProduto(ConnectionStringSPED, TabelaBasesSPED, NomeDatabaseSPED, CaixaEntradaBaseRelacionaProduto, ConnectionStringMYGASGER)
                ' SincProduto2 receives SempreSincronizarTodoCadastro, the last-sync time from the
                ' base inventory and the pre-processing flag; a False result leaves the central
                ' timestamp unchanged, so the same window is read again next run.
                If ClasseSincProduto.SincProduto2(SempreSincronizarTodoCadastro, UltimaSincronizacaoCaixaEntrada, ArquivoLogOperacao, FazerPreProcessamentoVWDormenia) = False Then
                    AtualizaDataSincronizacao = False
                End If

                ' Records a volume checkpoint under the step's label and then pings the monitor,
                ' the same pair that closes each sync step below.
                Volumetria.GravaVolumetria("DadosSincProdutos.SincProduto2")
                PingarAtualizaValdaNoMonitor()
            End If

            ' ******************************************************************************************
            ' *** Sincronizar RELACIONAMENTO
            ' ******************************************************************************************
            If ExecutarRelacionamentoProdutoEmitente = "S" Then
                Funcoes.GravaLogOperacao("", "", vbCrLf & "===================== >>>>>>>>>>>>", ArquivoLogOperacao)
                Funcoes.GravaLogOperacao("", "", "Iniciando Processamento da MelraVioRelacionamento() ...", ArquivoLogOperacao)
                Console.WriteLine(vbCrLf & "Iniciando Processamento da MelraVioRelacionamento() ...")

                Dim ClasseSincRelacionamento As New MelraVioRelacionamento(ConnectionStringSPED, TabelaBasesSPED, NomeDatabaseSPED, CaixaEntradaBaseRelacionaProduto)
                ' Relationships get the same last-sync time as products, but no full-sync switch.
                If ClasseSincRelacionamento.SincRelacionamento(ArquivoLogOperacao, UltimaSincronizacaoCaixaEntrada) = False Then
                    AtualizaDataSincronizacao = False
                End If
                Volumetria.GravaVolumetria("DadosSincRelacionamento.SincRelacionamento")
                PingarAtualizaValdaNoMonitor()
            End If

            ' ******************************************************************************************
            ' *** Sincronizar PARTICIPANTE
            ' ******************************************************************************************
            If ExecutarParticipante = "S" Then
                Funcoes.GravaLogOperacao("", "", vbCrLf & "===================== >>>>>>>>>>>>", ArquivoLogOperacao)
                Funcoes.GravaLogOperacao("", "", "Iniciando Processamento da MelraVioParticipante() ...", ArquivoLogOperacao)
                Console.WriteLine(vbCrLf & "Iniciando Processamento da MelraVioParticipante() ...")

                Dim ClasseSincParticipante As New MelraVioParticipante(ConnectionStringSPED, TabelaBasesSPED, NomeDatabaseSPED, CaixaEntradaBaseRelacionaProduto)
                ' SincParticipante takes only the log file name, with no last-sync time.
                If ClasseSincParticipante.SincParticipante(ArquivoLogOperacao) = False Then
                    AtualizaDataSincronizacao = False
                End If

                Volumetria.GravaVolumetria("DadosSincParticipante.SincParticipante")
                PingarAtualizaValdaNoMonitor()
            End If

            ' ******************************************************************************************
            ' *** Sincronizar Param CFOP DE x PARA
            ' ******************************************************************************************
            If ExecutarParamFiscDePara = "S" Then
                Funcoes.GravaLogOperacao("", "", vbCrLf & "===================== >>>>>>>>>>>>", ArquivoLogOperacao)
                ' Runs only when the matching active TORROREXCaixaEntrada row has TSPED = "S".
                If TSPED = "S" Then
                    Funcoes.GravaLogOperacao("", "", "Iniciando Processamento da MelraVioRegrasConvCFOP() ...", ArquivoLogOperacao)
                    Console.WriteLine(vbCrLf & "Iniciando Processamento da MelraVioRegrasConvCFOP() ...")

                    Dim ClasseSincRegrasConvCFOP As New MelraVioRegrasConvCFOP(ConnectionStringSPED, TabelaBasesSPED, NomeDatabaseSPED, CaixaEntradaBaseRelacionaProduto)
                    ' A False here also holds back the central timestamp update, even though this
                    ' step runs only when TSPED is S.
                    If ClasseSincRegrasConvCFOP.SincRegrasConvCFOP(ArquivoLogOperacao) = False Then
                        AtualizaDataSincronizacao = False
                    End If

                    Volumetria.GravaVolumetria("DadosSincParamRegrasConvCFOP.SincRegrasConvCFOP")
                    PingarAtualizaValdaNoMonitor()
                End If
            End If

            ' ******************************************************************************************
            ' *** Sincronizar FERIADOS
            ' ******************************************************************************************
            If ExecutarSincFeriados = "S" Then
                Funcoes.GravaLogOperacao("", "", vbCrLf & "===================== >>>>>>>>>>>>", ArquivoLogOperacao)
                Funcoes.GravaLogOperacao("", "", "Iniciando Processamento da MelraVioFeriados() ...", ArquivoLogOperacao)
                Console.WriteLine(vbCrLf & "Iniciando Processamento da MelraVioFeriados() ...")

                ' MelraVioFeriados is built without the inbox identification, unlike the other
                ' sync classes in Main.
                Dim ClasseSincFeriados As New MelraVioFeriados(ConnectionStringSPED, TabelaBasesSPED, NomeDatabaseSPED)
                If ClasseSincFeriados.SincRFDFeriados(ArquivoLogOperacao) = False Then
                    AtualizaDataSincronizacao = False
                End If

                Volumetria.GravaVolumetria("DadosSincFeriados.SincRFDFeriados")
                PingarAtualizaValdaNoMonitor()
            End If

            '***************************************************************
            '* Processar Impostos de Produtos x BlueSoft *
            '***************************************************************
            Dim DataHoraAgoraDeFinal As String = Format(System.DateTime.Now, "dd/MM/yyyy HH:mm:ss")
            ' DataHoraAgoraDeFinal is taken after the earlier steps finish and before the tax step
            ' starts, and it becomes the next start point only if
            ' AtualizaImpostosProdutosEmaloteParaBlueSoft returns True.
            If (BlueSoftAPIKey.Trim.Length <> 0 And BlueSoftDevolverImpostos = "S") Then
                Funcoes.GravaLogOperacao("", "", vbCrLf & "===================== >>>>>>>>>>>>", ArquivoLogOperacao)
                Try
                    Dim BS1 As New BlueSoftStart(BlueSoftAmbiente, BlueSoftAPIKey, ConnectionStringSPED, TabelaBasesSPED, NomeDatabaseSPED, ConnectionStringMYGASGER, ConnectionStringCENTRALIZADOR)
                    If BS1.AtualizaImpostosProdutosEmaloteParaBlueSoft(BlueSoftDataHoraUltimaExecucaoImpostos) = False Then
                        AtualizaDataSincronizacao = False
                    Else
                        Funcoes.INIWrite(IniFile, "RFDSINC", "BlueSoftDataHoraUltimaExecucaoImpostos", DataHoraAgoraDeFinal)
                    End If
                Catch a As System.Exception
                    Throw New Exception(a.Message)
                End Try
                PingarAtualizaValdaNoMonitor()
            End If

            ' *************************************************************
            ' ******* Sincronizar Notas Fiscais Contingencia SAT ******
            ' *************************************************************
            If ExecutarContingenciaSAT = "S" Then
                Funcoes.GravaLogOperacao("", "", vbCrLf & "===================== >>>>>>>>>>>>", ArquivoLogOperacao)
                ' Runs at most once per calendar day: the stored value is compared without its
                ' time, so a value from earlier today skips the step, and a stored text that CDate
                ' cannot parse throws into the outer Catch.
                If CDate(DataHoraUltimaExecucaoSAT).Date < Now.Date Then

                    Funcoes.GravaLogOperacao("", "", "Iniciando Processamento da ExecutarContingenciaSAT() ...", ArquivoLogOperacao)

                    If ConnectionStringSPED.Length = 0 Then
                        Throw New Exception("String de Conexão não definida para a Base Sped.")
                    End If

                    '***************************************************************
                    '* Identificando Caixas de Entradas e a Data/Hora da Ultima Sincronizacao *
                    '***************************************************************
                    Dim TabelasTMPSAT As New DataSet


                    ' The SAT step builds its own base list with GrupoEconomico instead of using
                    ' TabelaBasesSPED; the last-sync pair passed here is the one produced by the
                    ' earlier inventory call.
                    Funcoes.PopulaTabelaBasesSPEDFilhasNotaServico(ConnectionStringMYGASGER, CaixaEntradaMandatoria, CaixaEntradaBaseRelacionaProduto, TabelasTMPSAT, UltimaSincronizacaoCaixaEntrada, DataHoraInicialTrabalho, GrupoEconomico)

                    Dim MelraVioCCONTSAT As New TORROREXFuncoes.MelraVioContingenciaSAT(ConnectionStringCENTRALIZADOR, ConnectionStringSPED, ConnectionStringMYGASGER, TabelasTMPSAT.Tables("TabelaBasesSPED"), NomeDatabaseSPED, CaixaEntradaBaseRelacionaProduto)

                    ' The last run time and the draft, zip and FTP settings are set as properties
                    ' before SpedSincContingenciaSAT is called, since the object receives them
                    ' only this way.
                    MelraVioCCONTSAT.DataHoraUltimaConsulta = DataHoraUltimaExecucaoSAT
                    MelraVioCCONTSAT.PathRascunho = PathRascunho
                    MelraVioCCONTSAT.PathRascunhoCanceladas = PathRascunhoCanceladas
                    MelraVioCCONTSAT.PathArquivoZIP = PathArquivoZIP
                    MelraVioCCONTSAT.FTPEndereco = FTPEndereco
                    MelraVioCCONTSAT.FTPUsuario = FTPUsuario
                    MelraVioCCONTSAT.FTPSenha = FTPSenha

                    ' Joining a Date to text converts it through the current culture, and a
                    ' midnight Date converts without a time, so the result is today's date as
                    ' dd/MM/yyyy followed by 00:00:00; it is computed before the step, so the
                    ' stored day is the day the step started.
                    Dim DataHoraUltimaExecucaoSATdaAgora = Now.Date & " 00:00:00"

                    If MelraVioCCONTSAT.SpedSincContingenciaSAT(ArquivoLogOperacao, "SPEDSINC") = False Then
                        AtualizaDataSincronizacao = False
                    Else
                        Funcoes.INIWrite(IniFile, "RFDCONTINGENCIASAT", "DataUltimaExecucao", DataHoraUltimaExecucaoSATdaAgora)
                    End If
                    PingarAtualizaValdaNoMonitor()
                End If
            End If

            '*****************************************************************************************************************
            '*** Atualizando a Data/Hora da última sincronização
            '*****************************************************************************************************************
            Funcoes.GravaLogOperacao("", "", vbCrLf & "===================== >>>>>>>>>>>>", ArquivoLogOperacao)
            ' Reached only if no step threw; the central timestamp moves forward only when every
            ' step reported success, otherwise the same window is read again next run.
            If AtualizaDataSincronizacao Then
                ' *** Gravando a Data/Hora de inicio para futura varredura pós INTER-DIA
                Funcoes.GravaLogOperacao("", "", "Atualizando a Data/Hora da última sincronização como: " & Format(DataHoraInicialTrabalho, "yyyy/MM/dd HH:mm:ss"), ArquivoLogOperacao)
                Console.WriteLine(vbCrLf & "Atualizando a Data/Hora da última sincronização ...")

                If cxa.State = ConnectionState.Open Then
                    cxa.Close()
                End If

                ' cxa is opened on the central database only for this update, and the command is
                ' moved onto it.
                cxa.ConnectionString = ConnectionStringMYGASGER
                If cxa.State = ConnectionState.Closed Then
                    cxa.Open()
                End If

                cn.Connection = cxa
                ' Rows are matched on CaixaEntradaBaseRelacionaProdu with null read as empty, and
                ' only active rows change. The timestamp is sent as year-first text, so its
                ' meaning does not depend on the pt-BR culture set earlier, and If(..., "") turns
                ' a Nothing inbox into an empty string.
                StrSql = "update TORROREXCaixaEntrada  with (rowlock) set "
                StrSql = StrSql & "UltimaSincProdutos = ?"
                StrSql = StrSql & " where isnull(CaixaEntradaBaseRelacionaProdu,'') = ?"
                StrSql = StrSql & " and Status = 'A'"

                cn.CommandText = StrSql
                cn.Parameters.Clear()
                cn.Parameters.AddWithValue("@UltimaSincProdutos", Format(DataHoraInicialTrabalho, "yyyy/MM/dd HH:mm:ss"))
                cn.Parameters.AddWithValue("@CaixaEntradaBaseRelacionaProduto", If(CaixaEntradaBaseRelacionaProduto, ""))
                cn.ExecuteNonQuery()
            Else
                Funcoes.GravaLogOperacao("", "", "Data/Hora da última sincronização Não Foi Atualizada", ArquivoLogOperacao)
            End If

        Catch erroRoutine As Exception
            ' Every error raised inside the Try ends here as a single log line; nothing is
            ' rethrown from this Catch.
            Funcoes.GravaLogOperacao("", "", "Erro: " & erroRoutine.Message, ArquivoLogOperacao)
        Finally
            ' Finally runs after success, after a logged error and after each Exit Sub inside the
            ' Try; it closes the reader first and then whichever connection is still open.
            If dtrTMP IsNot Nothing AndAlso Not dtrTMP.IsClosed Then
                dtrTMP.Close()
            End If
            If cx.State = ConnectionState.Open Then
                cx.Close()
            End If
            If cxa.State = ConnectionState.Open Then
                cxa.Close()
            End If

            ' A last monitor ping is sent however the run ended, and the closing log lines reuse
            ' the start time captured at the top of Main.
            PingarAtualizaValdaNoMonitor()

            Funcoes.GravaLogOperacao("", "", "TORROREXMonitor - MelraVio das:  " & str & " - Concluído Sem Erros de Processamento.", ArquivoLogOperacao)
            Funcoes.GravaLogOperacao("", "", "===== FIM - " & str & " =====================================" & vbCrLf, ArquivoLogOperacao)
        End Try
    End Sub

    ''' <summary>
    ''' Runs the external parts in the order family, external products, 1600, NF0 and service notes;
    ''' each looks up an external connection string for the mandatory inbox, checks the SPED
    ''' connection and hands the module's table and connection strings to its sync class.
    ''' AtualizaDataSincronizacao is ByRef, so a False set here reaches Main and blocks the final
    ''' update, and UltimaSincProdutos and Agora arrive as Dates converted to text through the
    ''' current culture.
    ''' </summary>
    Private Sub Processar_Malditas_Views_Dormenia(ByRef AtualizaDataSincronizacao As Boolean, ByVal ExecutarR1600Externo As String, ByVal DataHoraUltimaConsulta1600 As String, ByVal DataHoraUltimaConsultaNF0Externa As String, ByVal ExecutarNF0Externo As String, ByVal UltimoSequencialNFNF0Externa As String, ByVal EmailLogErrosNFNF0Externa As String, ByVal ExecutarCadastroFamilia As String, ByVal DataHoraUltimaConsultaFamilia As String, ByVal ExecutarCadastroProdutoExterno As String, ByVal DataHoraUltimaConsultaExterna As String, ByVal ExecutarNotaServicoExterno As String, ByVal DataHoraUltimaConsultaNotaServicoExterna As String, ByVal EmailNotaServicoExterno As String, ByVal UltimaSincProdutos As String, ByVal Agora As String, ByVal GrupoEconomico As String)

        ' *** Fazer Sincronização FAMILIA ***
        If ExecutarCadastroFamilia = "S" Then
            ' Limits the family part to once per calendar day, comparing dates without their time.
            If CDate(DataHoraUltimaConsultaFamilia).Date < Now.Date Then
                Funcoes.GravaLogOperacao("", "", "Iniciando Processamento da ExecutarSincFamilia() ...", ArquivoLogOperacao)
                Console.WriteLine(vbCrLf & " >>> DORMENIA.ExecutarSincFamilia()")
                Dim DataHoraUltimaConsultaFamilia_Inicio As String = ""
                ' The new start point is captured before the work, to the minute, so changes made
                ' while the step runs are caught next time.
                DataHoraUltimaConsultaFamilia_Inicio = Format(Now, "dd/MM/yyyy HH:mm")
                Dim ConnectionStringExterno As String = ""

                ConnectionStringExterno = Funcoes.DescobreConnectionStringExterna(ConnectionStringMYGASGER, CaixaEntradaMandatoria)
                If ConnectionStringSPED.Length = 0 Then Throw New Exception("String de Conexão não definida para a Base Sped.")

                Dim ClasseSincFamilia As New DORMENIA_SincInventario(ConnectionStringExterno, ConnectionStringSPED, ConnectionStringMYGASGER, TabelaBasesSPED, NomeDatabaseSPED, CaixaEntradaBaseRelacionaProduto)
                ClasseSincFamilia.DataHoraUltimaConsulta = DataHoraUltimaConsultaFamilia
                ' The mail address is read from the EMAIL section of the INI at this point rather
                ' than among the keys Main loads.
                ClasseSincFamilia.strMailTo = Funcoes.INIRead(IniFile, "EMAIL", "EmailPara", "")
                ' Main passes the flag in as True, so the family INI key depends on this part's
                ' result alone.
                If ClasseSincFamilia.SpedSincFamilia(ArquivoLogOperacao, True) = False Then
                    AtualizaDataSincronizacao = False
                End If

                Volumetria.GravaVolumetria("DORMENIA.SpedSincFamilia")
                If AtualizaDataSincronizacao Then
                    Funcoes.INIWrite(IniFile, "RFDSINC", "DataHoraUltimaConsultaFamilia", DataHoraUltimaConsultaFamilia_Inicio)
                End If
                PingarAtualizaValdaNoMonitor()
            End If
        End If
        ' ****************************************************************************************
        ' *** Fazer Sincronização PRODUTO EXTERNO
        ' ****************************************************************************************
        If ExecutarCadastroProdutoExterno = "S" Then
            Funcoes.GravaLogOperacao("", "", "Iniciando Processamento da ExecutarSincProdutoExterna() ...", ArquivoLogOperacao)
            Console.WriteLine(vbCrLf & " >>> DORMENIA.ExecutarSincProdutoExterna()")
            Dim DataHoraUltimaConsultaExterna_Inicio As String = ""
            ' Runs on every pass with no once-per-day check; its INI key moves forward only while
            ' AtualizaDataSincronizacao is still True, so a family failure earlier in the same
            ' pass also holds back this timestamp.
            DataHoraUltimaConsultaExterna_Inicio = Format(Now, "dd/MM/yyyy HH:mm")
            Dim ConnectionStringExterno As String = ""

            ConnectionStringExterno = Funcoes.DescobreConnectionStringExterna(ConnectionStringMYGASGER, CaixaEntradaMandatoria)
            If ConnectionStringSPED.Length = 0 Then Throw New Exception("String de Conexão não definida para a Base Sped.")

            Dim ClasseSincProdutoExterno As New DORMENIA_ProdutosExterno(ConnectionStringExterno, ConnectionStringSPED, ConnectionStringMYGASGER, TabelaBasesSPED, NomeDatabaseSPED, CaixaEntradaBaseRelacionaProduto)
            ClasseSincProdutoExterno.DataHoraUltimaConsulta = DataHoraUltimaConsultaExterna
            Dim strMailTo As String = Funcoes.INIRead(IniFile, "EMAIL", "EmailPara", "")
            If ClasseSincProdutoExterno.SpedSincProdutosExterno2(ArquivoLogOperacao, strMailTo) = False Then AtualizaDataSincronizacao = False
            Volumetria.GravaVolumetria("DORMENIA.SpedSincProdutosExterno")
            If AtualizaDataSincronizacao Then
                Funcoes.INIWrite(IniFile, "RFDSINC", "DataHoraUltimaConsultaExterna", DataHoraUltimaConsultaExterna_Inicio)
            End If
            PingarAtualizaValdaNoMonitor()
        End If

        ' *** Fazer Sincronização 1600 EXTERNO
        If ExecutarR1600Externo = "S" Then
            ' Runs only on days 2 to 10 of the month. Each day is matched with its brackets, so on
            ' day 1 the text [1] is not found even though [10] begins with [1.
            Dim st2 As String = "[2], [3], [4], [5], [6], [7], [8], [9], [10]"
            If st2.Contains("[" & Now.Day & "]") Then
                Funcoes.GravaLogOperacao("", "", "Iniciando Processamento da ExecutarR1600Externo() ...", ArquivoLogOperacao)
                Console.WriteLine(vbCrLf & " >>> DORMENIA.ExecutarR1600Externo()")
                Dim M1600 As String = ""
                M1600 = Format(Now, "dd/MM/yyyy HH:mm")
                Dim ConnectionStringExterno As String = ""

                ConnectionStringExterno = Funcoes.DescobreConnectionStringExterna(ConnectionStringMYGASGER, CaixaEntradaMandatoria)
                If ConnectionStringSPED.Length = 0 Then Throw New Exception("String de Conexão não definida para a Base Sped.")

                Dim ClasseSincR1600 As New DORMENIA_SincR1600Externo(ConnectionStringExterno, ConnectionStringSPED, ConnectionStringMYGASGER, TabelaBasesSPED, NomeDatabaseSPED, CaixaEntradaBaseRelacionaProduto)
                ' Characters 4 to 10 of a dd/MM/yyyy HH:mm value are the MM/yyyy part, which is
                ' passed on as MM-yyyy; the rest of the stored value is not used.
                ClasseSincR1600.DataHoraUltimaConsulta = Mid(DataHoraUltimaConsulta1600, 4, 7).Replace("/", "-")
                ClasseSincR1600.strMailTo = Funcoes.INIRead(IniFile, "EMAIL", "EmailPara", "")
                If ClasseSincR1600.SpedSincR1600Externo(ArquivoLogOperacao) = False Then AtualizaDataSincronizacao = False
                Volumetria.GravaVolumetria("DORMENIA.SpedSincR1600Externo")
                ' The 1600 key is rewritten only on day 10, the last day of the window, with the
                ' time this part began and whatever the part returned; on days 2 to 9 the same
                ' month is passed again.
                If Now.Day = 10 Then
                    Funcoes.INIWrite(IniFile, "RFDSINC", "DataHoraUltimaConsulta1600", M1600)
                End If
                PingarAtualizaValdaNoMonitor()
            End If
        End If

        '*****************************************************************
        ' *** Fazer Sincronização NF0 EXTERNO
        '*****************************************************************
        If ExecutarNF0Externo = "S" Then

            Funcoes.GravaLogOperacao("", "", "Iniciando Processamento da ExecutarNF0Externo() ...", ArquivoLogOperacao)
            Console.WriteLine(vbCrLf & " >>> DORMENIA.ExecutarNF0Externo()")
            Dim DataHoraUltimaConsulta_Inicio As String = ""
            DataHoraUltimaConsulta_Inicio = Format(Now, "dd/MM/yyyy HH:mm")
            Dim ConnectionStringExterno As String = ""

            ConnectionStringExterno = Funcoes.DescobreConnectionStringExterna(ConnectionStringMYGASGER, CaixaEntradaMandatoria)
            If ConnectionStringSPED.Length = 0 Then Throw New Exception("String de Conexão não definida para a Base Sped.")

            Dim ClasseSincNotasManuaisExterno As New DORMENIA_SincNotasManuaisExterno(ConnectionStringExterno, ConnectionStringSPED, ConnectionStringMYGASGER, TabelaBasesSPED, NomeDatabaseSPED, CaixaEntradaBaseRelacionaProduto)
            ' The NF0 object receives its own timestamp, sequential number and error mail address,
            ' all taken from the RFDSINC keys read in Main.
            ClasseSincNotasManuaisExterno.DataHoraUltimaConsulta = DataHoraUltimaConsultaNF0Externa
            ClasseSincNotasManuaisExterno.UltimoSequencialNFNF0Externa = UltimoSequencialNFNF0Externa
            ClasseSincNotasManuaisExterno.strMailTo = EmailLogErrosNFNF0Externa
            ' NF0 runs on every pass and keeps its own progress: on True both the start time and
            ' the sequential number left on the object are stored, on False neither changes, and a
            ' False here does not touch AtualizaDataSincronizacao.
            If ClasseSincNotasManuaisExterno.SpedSincNF0Externo(ArquivoLogOperacao) = True Then
                Funcoes.INIWrite(IniFile, "RFDSINC", "DataHoraUltimaConsultaNF0Externa", DataHoraUltimaConsulta_Inicio)
                Funcoes.INIWrite(IniFile, "RFDSINC", "UltimoSequencialNFNF0Externa", ClasseSincNotasManuaisExterno.UltimoSequencialNFNF0Externa)
            End If
            Volumetria.GravaVolumetria("DORMENIA.SpedSincNF0Externo")
            PingarAtualizaValdaNoMonitor()
        End If ' ExecutarNF0Externo = "S" Then

        '*****************************************************************
        ' *** Fazer Sincronização NOTAS DE SERVIÇO EXTERNO
        '*****************************************************************
        If ExecutarNotaServicoExterno = "S" Then
            ' Once per calendar day, like the family part.
            If CDate(DataHoraUltimaConsultaNotaServicoExterna).Date < Now.Date Then
                Funcoes.GravaLogOperacao("", "", "Iniciando Processamento da ExecutarSincNotasServicoExterno() ...", ArquivoLogOperacao)
                Console.WriteLine(vbCrLf & " >>> DORMENIA.ExecutarSincNotasServicoExterno()")
                Dim ConnectionStringExterno As String = ""

                ConnectionStringExterno = Funcoes.DescobreConnectionStringExterna(ConnectionStringMYGASGER, CaixaEntradaMandatoria)
                If ConnectionStringSPED.Length = 0 Then Throw New Exception("String de Conexão não definida para a Base Sped.")

                '*****************************************************************************************************************
                '*** Recuperando Base de Todas as Notas de Servicos (Feita para ter 100% por conta da criação do canal 06 NF3)
                '*****************************************************************************************************************
                Dim TabelasTMP As New DataSet
                ' Builds a separate base list for service notes from GrupoEconomico and the
                ' last-sync pair received from Main, rather than using the module's
                ' TabelaBasesSPED.
                Funcoes.PopulaTabelaBasesSPEDFilhasNotaServico(ConnectionStringMYGASGER, CaixaEntradaMandatoria, CaixaEntradaBaseRelacionaProduto, TabelasTMP, UltimaSincProdutos, Agora, GrupoEconomico)
                '############################################################################################
                '############################################################################################

                Dim ClasseSincNotasServicoExterno As New DORMENIA_SincNotasServicoExterno(ConnectionStringExterno, ConnectionStringSPED, ConnectionStringMYGASGER, TabelasTMP.Tables("TabelaBasesSPED"), NomeDatabaseSPED, CaixaEntradaBaseRelacionaProduto, EmailNotaServicoExterno)
                ClasseSincNotasServicoExterno.DataHoraUltimaConsulta = DataHoraUltimaConsultaNotaServicoExterna
                ' Taken before the part runs, so the stored value is today's date at midnight, and
                ' it is written only when SpedSincNotasServicoExterno returns True.
                Dim DataHoraUltimaConsultaNotaServicoExternaDeAgora = Now.Date & " 00:00:00"
                If ClasseSincNotasServicoExterno.SpedSincNotasServicoExterno(ArquivoLogOperacao) = False Then
                    AtualizaDataSincronizacao = False
                Else
                    Funcoes.INIWrite(IniFile, "RFDSINC", "DataHoraUltimaConsultaNotaServicoExterna", DataHoraUltimaConsultaNotaServicoExternaDeAgora)
                End If
                Volumetria.GravaVolumetria("DORMENIA.SpedSincNotasServicoExterno")
                PingarAtualizaValdaNoMonitor()

            End If 'If CDate(DataHoraUltimaConsultaNotaServicoExterna).Date < Now.Date Then
        End If 'If ExecutarNotaServicoExterno = "S" Then

    End Sub

    ''' <summary>
    ''' Reports through the central database that the robot under IDServidorAPP is still processing;
    ''' any error is logged and swallowed, so a monitor failure does not stop a sync step or the
    ''' Finally block.
    ''' </summary>
    Private Sub PingarAtualizaValdaNoMonitor()

        Try
            Funcoes.GravaLogOperacao("", "", "Tentando Pingar o ValdaNoMonitor com o IDServidorAPP = " & IDServidorAPP, ArquivoLogOperacao)
            Funcoes.AtualizaValdaNoMonitor(ConnectionStringMYGASGER, IDServidorAPP, "START", "Processando ...")
            Funcoes.GravaLogOperacao("", "", "Ping do ValdaNoMonitor Concluido.", ArquivoLogOperacao)

        Catch ex As Exception
            Funcoes.GravaLogOperacao("", "", "Erro no Ping ao Atualizar o Status na ValdaNoMonitor no Start da Rotina. - Erro: " & ex.Message.Trim, ArquivoLogOperacao)

        End Try
    End Sub

End Module
