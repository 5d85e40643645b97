''' <summary>
''' Serves as the console entry point and holds the process-wide settings. The module declares a
''' long list of public fields (paths, connection strings, credentials, flags, limits and date-time
''' markers) that any code in the program can read or overwrite. Main prints a start banner, builds
''' one RFDMonitorTransmissao, runs its Executar method to completion on the same thread, and then
''' prints a completion banner. Nothing in this module assigns the fields after their initializers,
''' so they hold their defaults until other code sets them.
''' </summary>
Module JalroTo

    ''' <summary>
    ''' Module-level fields behave as shared state, with one copy for the whole process. Any reader
    ''' sees the same value, so a write made by one part of the program is visible to all the
    ''' others.
    ''' </summary>
    Public BaseCentralizadorEmManutencao As Boolean = False
    Public LogadoAmbienteHomologacao As String = ""
    Public ServidorTelveza As String = ""
    Public ServidorCelera As String = ""
    Public Microcomputador As String = ""
    Public IDServidorAPP As String = ""
    Public Centralizador As String = ""
    Public ServidorLocalCentralizador As String = ""
    Public PortaIP As String = ""
    Public Usuario As String = ""
    Public Senha As String = ""
    Public CategoriaUsuario As String = ""
    Public OperacaoDestaInstalacao As String = ""
    Public PathEntrega As String = ""
    Public PathCaixaEntrada As String = ""
    Public PathCaixaEntradaXML As String = ""
    Public PathCaixaEntradaRetificacao As String = ""
    Public PathCaixaEntradaSOMENTEBASE As String = ""
    ''' <summary>
    ''' QtdeTentativaReenvio is typed Integer and starts at 0, while several other quantity limits
    ''' further down are Strings and need converting before any numeric comparison.
    ''' </summary>
    Public QtdeTentativaReenvio As Integer = 0
    Public AtivarFiltro As String = ""
    Public searchPatterPadrao As String = ""
    Public PathLixeira As String = ""
    Public PathErros As String = ""
    Public PathBackupEnviados As String = ""
    Public SubPastaErros As String = ""
    Public SubPastaBackupEnviados As String = ""
    Public EnviarXMLCentralizador As String = ""
    ''' <summary>
    ''' GuardarXmlRepositorioSomente is a real Boolean defaulting to False, whereas related yes/no
    ''' settings such as EnviarXMLCentralizador are Strings, so the two kinds must be tested
    ''' differently.
    ''' </summary>
    Public GuardarXmlRepositorioSomente As Boolean = False
    Public ConnectionStringDBCentralizador As String = ""
    Public ConnectionStringArcXML As String = ""
    Public ConnectionStringMYGASGER As String = ""
    Public IDCentralizador As String = ""
    Public TSPED As String = ""
    Public EmailDoCentralizador As String = ""
    Public NomeCentralizador As String = ""
    Public IdentificacaoInstalacao As String = ""
    Public NotificacaoEmail As String = ""
    Public EmailDoCliente As String = ""
    Public NomeDoCliente As String = ""
    Public TipoArmazenagemECF As String = ""
    Public UF As String = ""
    Public DataInicioEnvioXML As String = ""
    Public DataInicioEnvioECF As String = ""
    Public DataInicioEnvioNFCSAT As String = ""
    Public SistemaFiscalUsado As String = ""
    Public UsuarioSefaz As String = ""
    Public SenhaSefaz As String = ""
    Public CategoriaUsuarioSefaz As String = ""
    Public SubirSefaz As String = ""
    Public CodigoAcesso As String = ""
    Public ChaveApocrifa As Boolean = False
    Public AssinanteTrial As Boolean = False
    Public flagECF As String = ""
    Public flagNF1 As String = ""
    Public flagNFVC As String = ""
    Public DestinoEnvioModo As String = ""
    Public MoverPathDestino As String = ""
    Public DataHoraRecepcao As String = ""
    Public EmailGerenciamentoDestinatario As String = ""
    Public RodandoLocalmenteTelveza As String = ""
    Public SubirNFESemProtocolo As String = ""
    Public QtdeLimiteProtocolosNFPConsultar As String = ""
    Public QtdeLimiteArquivosECFSubir As String = ""
    Public QtdeLimiteArquivosXMLSubir As String = ""
    Public DownloadXML As String = ""
    Public DownloadUsuario As String = ""
    Public DownloadSenha As String = ""
    Public DownloadPath As String = ""
    Public DownloadEmail As String = ""
    Public DownloadEmailSMTP As String = ""
    ''' <summary>
    ''' DownloadEmailPorta is an Integer defaulting to 0, but its CTE counterpart
    ''' DownloadEmailPortaCTE is declared as a String, so code handling both must treat them
    ''' differently.
    ''' </summary>
    Public DownloadEmailPorta As Integer = 0
    Public DownloadEmailUsuario As String = ""
    Public DownloadEmailSenha As String = ""
    Public DownloadEmailAutenticacao As Boolean = False
    ''' <summary>
    ''' These two flags start at "N" rather than the empty string used elsewhere, so a check for "N"
    ''' already succeeds before they are assigned, while a check for "" does not.
    ''' </summary>
    Public DownloadNFeSomenteValidadas As String = "N"
    Public DownloadNFeSomenteNaoValidadas As String = "N"
    Public DownloadDestino As String = ""
    Public DataHoraImplantacaoDownloadXML As String = ""
    Public DownloadSATNFC As String = ""
    Public DownloadUsuarioSATNFC As String = ""
    Public DownloadSenhaSATNFC As String = ""
    Public DownloadPathSATNFC As String = ""
    Public TipoExtracaoSATNFC As String = ""
    Public ExecutarBuddyWin As String = ""
    Public DownloadEmailSATNFC As String = ""
    Public DownloadDestinoSATNFC As String = ""
    Public DataHoraImplantacaoDownloadSATNFC As String = ""
    ''' <summary>
    ''' The DataHora fields are plain Strings defaulting to "", so any code that compares or does
    ''' arithmetic on them must parse them first and handle the empty default.
    ''' </summary>
    Public DataHoraUltimoDownloadSATNFC As String = ""
    Public ArquivosCaixaEntrada As String = ""
    Public DownloadCTE As String = ""
    Public DataHoraExecucaoCTE As String = ""
    Public DownloadDestinoCTE As String = ""
    Public DownloadPathCTE As String = ""
    Public DownloadEmailCTE As String = ""
    Public DataHoraImplantacaoDownloadCTE As String = ""
    Public DownloadEmailSMTPCTE As String = ""
    Public DownloadEmailPortaCTE As String = ""
    Public DownloadEmailUsuarioCTE As String = ""
    Public DownloadEmailSenhaCTE As String = ""
    Public DownloadUsuarioCTE As String = ""
    Public DownloadCancSAT As String = ""
    Public DownloadDestinoCancSAT As String = ""
    Public DownloadPathCancSAT As String = ""
    Public DownloadEmailCancSAT As String = ""
    Public DownloadUsuarioCancSAT As String = ""
    Public DataHoraImplantacaoDownloadCancSAT As String = ""
    Public DataHoraUltimoDownloadCancSAT As String = ""
    Public DownloadCancCTE As String = ""
    Public DownloadDestinoCancCTE As String = ""
    Public DownloadPathCancCTE As String = ""
    Public DownloadEmailCancCTE As String = ""
    Public DownloadUsuarioCancCTE As String = ""
    Public DataHoraImplantacaoDownloadCancCTE As String = ""
    Public DataHoraUltimoDownloadCancCTE As String = ""
    Public DownloadEveCancNFE As String = ""
    Public DownloadDestinoEveCancNFE As String = ""
    Public DownloadPathEveCancNFE As String = ""
    Public DownloadEmailEveCancNFE As String = ""
    Public DownloadUsuarioEveCancNFE As String = ""
    Public DataHoraImplantacaoDownloadEveCancNFE As String = ""
    Public DataHoraUltimoDownloadEveCancNFE As String = ""
    Public DownloadEveCancNFC As String = ""
    Public DownloadDestinoEveCancNFC As String = ""
    Public DownloadPathEveCancNFC As String = ""
    Public DownloadEmailEveCancNFC As String = ""
    Public DownloadUsuarioEveCancNFC As String = ""
    Public DataHoraImplantacaoDownloadEveCancNFC As String = ""
    Public DataHoraUltimoDownloadEveCancNFC As String = ""
    Public DownloadEveCancCTE As String = ""
    Public DownloadDestinoEveCancCTE As String = ""
    Public DownloadPathEveCancCTE As String = ""
    Public DownloadEmailEveCancCTE As String = ""
    Public DownloadUsuarioEveCancCTE As String = ""
    Public DataHoraImplantacaoDownloadEveCancCTE As String = ""
    Public DataHoraUltimoDownloadEveCancCTE As String = ""

    ''' <summary>
    ''' Runs the whole job synchronously: each call finishes before the next line runs, and the
    ''' method returns only after Executar returns.
    ''' </summary>
    Sub Main()

        System.Console.WriteLine(vbCrLf & "RFDMonitor - JalroTo Iniciado e em Andamento ...")

        ' The transmission object is local to Main, so its lifetime is this single call, and all
        ' of its work happens inside Executar.
        Dim objRFDMonitorServices As New RFDMonitorTransmissao()

        ' No exception handling surrounds this call. If Executar throws, the exception is
        ' unhandled, the process ends, and the completion message below is never printed.
        objRFDMonitorServices.Executar()

        ' Reaching this line means Executar returned normally. The vbCrLf prefix leaves a blank
        ' line between any output from Executar and this message.
        System.Console.WriteLine(vbCrLf & "RFDMonitor - JalroTo Concluído ...")

    End Sub

End Module
