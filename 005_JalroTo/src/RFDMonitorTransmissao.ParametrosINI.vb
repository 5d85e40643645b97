Imports RalvaNia

Partial Public Class RFDMonitorTransmissao

    Private Function LeituraParametrosINI(ByVal ArquivoLogOperacao As String) As Boolean

        Dim OK As Boolean = False

        IniFile = AppDomain.CurrentDomain.BaseDirectory & "RFD.INI"

        If Not IO.File.Exists(IniFile) Then
            Exit Function
        End If

        'Leitura do arquivo .INI
        Funcoes.INIWrite(IniFile, "RFDRobo", "VersaoExecutavel", TORROREXFuncoes.Diversos.VersaoExecutavel)
        Dim DataUltimaAtualizacaoDiaria As String = Trim(Funcoes.INIRead(IniFile, "RFDRobo", "DataUltimaAtualizacaoDiaria", "2014/09/30"))
        Dim DataHoraUltimoLogin As String = Funcoes.INIRead(IniFile, "RFDMONITORSERVICES", "DataHoraUltimoLogin", "")

        Dim PrecisaAtualizacaoDiaria As Boolean = False
        Dim EstacaoVetor() As String

        Dim RodandoLocal As String = ""
        Dim objIPHostEntry As System.Net.IPHostEntry = System.Net.Dns.GetHostEntry(System.Net.Dns.GetHostName())
        Dim HostComputer As String = objIPHostEntry.HostName
        EstacaoVetor = HostComputer.Split(".")


        '' Valida o Comando Andamento Download: RFDRobo

        Funcoes.GravaLogOperacao("", "", "DataUltimaAtualizacaoDiaria = " & DataUltimaAtualizacaoDiaria, ArquivoLogOperacao)

        Dim ParametroAndamento As String
        ParametroAndamento = Funcoes.INIRead(IniFile, "RFDRobo", "AndamentoDownLoad", "")

        Funcoes.GravaLogOperacao("", "", "AndamentoDownLoad = " & ParametroAndamento, ArquivoLogOperacao)

        If ParametroAndamento.Trim.Length <> 0 Then
            If ParametroAndamento <> "COMMIT" Then
                Funcoes.GravaLogOperacao("", "", "Parametro RFDRobo/AndamentoDownLoad Diferente de 'COMMIT' e Atualização do Robo Teve Erro no Download no RFDRobo.EXE", ArquivoLogOperacao)
                Exit Function
            End If
        End If

        Dim TestaAtualizacao As Boolean = (EstacaoVetor(0).ToUpper.IndexOf("ANALISTA10-VM") = -1) And _
                                          ( _
                                             (EstacaoVetor(0).ToUpper.IndexOf("ANALISTA-VM") = -1) And _
                                             (EstacaoVetor(0).ToUpper.IndexOf("WINDOWS7-PC") = -1) And _
                                             (EstacaoVetor(0).ToUpper.IndexOf("SUPORTE-PC") = -1) _
                                           ) And _
                                          (EstacaoVetor(0).ToUpper.IndexOf("PRILAVO05") = -1) And _
                                          (EstacaoVetor(0).ToUpper.IndexOf("PRILAVOSERVER") = -1) And _
                                          (EstacaoVetor(0).ToUpper.IndexOf("NOTEDESENV01") = -1) And _
                                          (EstacaoVetor(0).ToUpper.IndexOf("WIN7-DEV") = -1)

        If TestaAtualizacao Then
            If Format(Now, "yyyy/MM/dd") > Format(CDate(DataUltimaAtualizacaoDiaria), "yyyy/MM/dd") Then
                PrecisaAtualizacaoDiaria = True
                Funcoes.GravaLogOperacao("", "", "PrecisaAtualizacaoDiaria = True", ArquivoLogOperacao)
                If PrecisaAtualizacaoDiaria Then

                    '' Baixa nova versão do RFDRobo
                    Dim WebClientRFDRobo As New System.Net.WebClient
                    Dim BaixarURL As String = Trim(Funcoes.INIRead(IniFile, "RFDRobo", "LinkDownloadURL", ""))
                    If BaixarURL.Trim.Length = 0 Then
                        BaixarURL = "https://downloads.example/download/RFDRobo/"
                    End If
                    Dim ArquivoBaixar As String = "RFDRobo.exe"
                    Dim PathDestino As String = AppDomain.CurrentDomain.BaseDirectory

                    Try
                        Dim MsgLogOper As String = "Baixando o RFDRobo: " & ArquivoBaixar & " para " & PathDestino & "\" & ArquivoBaixar
                        Funcoes.GravaLogOperacao("", "", MsgLogOper, ArquivoLogOperacao)
                        Console.WriteLine(ControlChars.NewLine & "RFDMonitor - " & MsgLogOper)

                        PathDestino = PathDestino & "\AtualizacaoRFDRobo\"
                        If Not IO.Directory.Exists(PathDestino) Then
                            IO.Directory.CreateDirectory(PathDestino)
                        End If
                        WebClientRFDRobo.DownloadFile(BaixarURL & ArquivoBaixar, PathDestino & "\" & ArquivoBaixar)
                        Funcoes.GravaLogOperacao("", "", "Baixado o RFDRobo Com Sucesso: " & PathDestino & "\" & ArquivoBaixar, ArquivoLogOperacao)

                        Dim SourceDirInfo As New System.IO.DirectoryInfo(PathDestino)
                        Dim DestDirInfo As New System.IO.DirectoryInfo(PathDestino.Replace("\AtualizacaoRFDRobo\", ""))

                        For Each file As System.IO.FileInfo In SourceDirInfo.GetFiles
                            file.CopyTo(IO.Path.Combine(DestDirInfo.FullName, file.Name), True)
                        Next

                        Funcoes.INIWrite(IniFile, "RFDRobo", "DataUltimaAtualizacaoDiaria", Format(Now, "yyyy/MM/dd"))

                    Catch ex As Exception
                        Funcoes.GravaLogOperacao("", "", "Erro no Download do RFDRobo: " & PathDestino & "\" & ArquivoBaixar & " - Erro: " & ex.Message.Trim, ArquivoLogOperacao)
                    Finally
                        PathDestino = PathDestino.Replace("\AtualizacaoRFDRobo\", "")
                        WebClientRFDRobo.Dispose()
                    End Try
                End If
            End If
        End If

        Funcoes.GravaLogOperacao("", "", "Parametro PrecisaAtualizacaoDiaria = " & PrecisaAtualizacaoDiaria.ToString.Trim, ArquivoLogOperacao)

        ServidorTelveza = Trim(Funcoes.INIRead(IniFile, "RFDMONITORSERVICES", "ServidorTelveza", "sql.servidor.example"))
        ServidorCelera = Trim(Funcoes.INIRead(IniFile, "RFDMONITORSERVICES", "ServidorCelera", ""))

        IDServidorAPP = Trim(Funcoes.INIRead(IniFile, "POP", "IDServidorAPP", ""))

        ServidorLocalCentralizador = Trim(Funcoes.INIRead(IniFile, "RFDMONITORSERVICES", "ServidorLocal", ""))
        PortaIP = Trim(Funcoes.INIRead(IniFile, "RFDMONITORSERVICES", "PortaIP", ""))
        If PortaIP.Trim.Length <> 0 Then
            ServidorLocalCentralizador = ServidorLocalCentralizador & "," & PortaIP.Trim
        End If
        Centralizador = Trim(Funcoes.INIRead(IniFile, "RFDMONITORSERVICES", "Centralizador", ""))

        PathEntrega = Trim(Funcoes.INIRead(IniFile, "RFDMONITORSERVICES", "PathEntrega", ""))

        Usuario = Trim(Funcoes.INIRead(IniFile, "RFDMONITORSERVICES", "Usuario", ""))
        Senha = Trim(Funcoes.INIRead(IniFile, "RFDMONITORSERVICES", "Senha", ""))
        CategoriaUsuario = Trim(Funcoes.INIRead(IniFile, "RFDMONITORSERVICES", "CategoriaUsuario", ""))

        OperacaoDestaInstalacao = "S"

        PathCaixaEntrada = Funcoes.INIRead(IniFile, "RFDMONITORSERVICES", "PathCaixaEntrada", "")
        PathCaixaEntradaXML = Funcoes.INIRead(IniFile, "RFDMONITORSERVICES", "PathCaixaEntradaXML", "")
        PathLixeira = Funcoes.INIRead(IniFile, "RFDMONITORSERVICES", "PathLixeira", "")
        PathErros = Funcoes.INIRead(IniFile, "RFDMONITORSERVICES", "PathErros", "")
        PathBackupEnviados = Funcoes.INIRead(IniFile, "RFDMONITORSERVICES", "PathBackupEnviados", "")

        SubPastaErros = Funcoes.INIRead(IniFile, "RFDMONITORSERVICES", "SubPastaErros", "N")
        SubPastaBackupEnviados = Funcoes.INIRead(IniFile, "RFDMONITORSERVICES", "SubPastaBackupEnviados", "N")

        EnviarXMLCentralizador = Funcoes.INIRead(IniFile, "RFDMONITORSERVICES", "EnviarXMLCentralizador", "N")
        GuardarXmlRepositorioSomente = IIf(Funcoes.INIRead(IniFile, "RFDMONITORSERVICES", "GuardarXmlSomentePreto", "N") = "N", False, True)

        QtdeTentativaReenvio = Val(Funcoes.INIRead(IniFile, "RFDMONITORSERVICES", "QtdeTentativaReenvio", "01"))

        AtivarFiltro = Funcoes.INIRead(IniFile, "RFDMONITORSERVICES", "AtivarFiltro", "N")
        searchPatterPadrao = Funcoes.INIRead(IniFile, "RFDMONITORSERVICES", "searchPatterPadrao", "*.*")

        EmailGerenciamentoDestinatario = Funcoes.INIRead(IniFile, "RFDMONITORSERVICES", "EmailGerenciamentoDestinatario", "")
        IdentificacaoInstalacao = Trim(Funcoes.INIRead(IniFile, "RFDMONITORSERVICES", "Identificacao", ""))

        flagECF = Funcoes.INIRead(IniFile, "RFDMONITORSERVICES", "ECF", "S")
        flagNF1 = Funcoes.INIRead(IniFile, "RFDMONITORSERVICES", "NF1", "N")
        flagNFVC = Funcoes.INIRead(IniFile, "RFDMONITORSERVICES", "NFVC", "N")

        DestinoEnvioModo = Funcoes.INIRead(IniFile, "RFDMONITORSERVICES", "DestinoEnvioModo", "1")

        MoverPathDestino = Funcoes.INIRead(IniFile, "RFDMONITORSERVICES", "MoverPathDestino", "")

        RodandoLocalmenteTelveza = Funcoes.INIRead(IniFile, "RFDMONITORSERVICES", "RodandoLocalmenteTelveza", "N")
        If RodandoLocalmenteTelveza.Trim.Length = 0 Then
            RodandoLocalmenteTelveza = "N"
        End If
        SubirNFESemProtocolo = "N"

        QtdeLimiteProtocolosNFPConsultar = Val(Funcoes.INIRead(IniFile, "RFDMONITORSERVICES", "QtdeLimiteProtocolosNFPConsultar", "0"))
        QtdeLimiteArquivosECFSubir = Val(Funcoes.INIRead(IniFile, "RFDMONITORSERVICES", "QtdeLimiteArquivosECFSubir", "50"))
        QtdeLimiteArquivosXMLSubir = Val(Funcoes.INIRead(IniFile, "RFDMONITORSERVICES", "QtdeLimiteArquivosXMLSubir", "100"))

        If Not IO.Directory.Exists(PathEntrega) And PathEntrega.Trim.Length <> 0 Then
            IO.Directory.CreateDirectory(PathEntrega)
        End If

        If Not IO.Directory.Exists(PathCaixaEntrada) And PathCaixaEntrada.Trim.Length <> 0 Then
            IO.Directory.CreateDirectory(PathCaixaEntrada)
        End If

        PathCaixaEntradaRetificacao = ""
        PathCaixaEntradaSOMENTEBASE = ""

        If PathCaixaEntrada.Trim.Length <> 0 Then
            PathCaixaEntradaRetificacao = PathCaixaEntrada & "\RETIFICACAO"
            If Not IO.Directory.Exists(PathCaixaEntradaRetificacao) Then
                IO.Directory.CreateDirectory(PathCaixaEntradaRetificacao)
            End If

            PathCaixaEntradaSOMENTEBASE = PathCaixaEntrada & "\SOMENTEBASE"
            If Not IO.Directory.Exists(PathCaixaEntradaSOMENTEBASE) Then
                IO.Directory.CreateDirectory(PathCaixaEntradaSOMENTEBASE)
            End If
        End If

        If Not IO.Directory.Exists(PathCaixaEntradaXML) And PathCaixaEntradaXML.Trim.Length <> 0 Then
            IO.Directory.CreateDirectory(PathCaixaEntradaXML)
        End If

        If Not IO.Directory.Exists(PathLixeira) And PathLixeira.Trim.Length <> 0 Then
            IO.Directory.CreateDirectory(PathLixeira)
        End If

        If Not IO.Directory.Exists(PathErros) And PathErros.Trim.Length <> 0 Then
            IO.Directory.CreateDirectory(PathErros)
        End If

        If Not IO.Directory.Exists(PathBackupEnviados) And PathBackupEnviados.Trim.Length <> 0 Then
            IO.Directory.CreateDirectory(PathBackupEnviados)
        End If

        DownloadXML = Funcoes.INIRead(IniFile, "DOWNLOADXML", "XML", "N")
        DownloadUsuario = Funcoes.INIRead(IniFile, "DOWNLOADXML", "DownloadUsuario", "")
        DownloadSenha = Funcoes.FormatCriptoInfoCliente(Funcoes.INIRead(IniFile, "DOWNLOADXML", "DownloadSenha", ""), False)
        DownloadPath = Funcoes.INIRead(IniFile, "DOWNLOADXML", "DownloadPath", "")
        DownloadEmail = Funcoes.INIRead(IniFile, "DOWNLOADXML", "DownloadEmail", "")
        DownloadEmailSMTP = Funcoes.INIRead(IniFile, "DOWNLOADXML", "DownloadEmailSMTP", "")
        DownloadEmailPorta = Val(Funcoes.INIRead(IniFile, "DOWNLOADXML", "DownloadEmailPorta", ""))
        DownloadEmailUsuario = Funcoes.INIRead(IniFile, "DOWNLOADXML", "DownloadEmailUsuario", "")
        DownloadEmailSenha = Funcoes.INIRead(IniFile, "DOWNLOADXML", "DownloadEmailSenha", "")
        DownloadEmailAutenticacao = IIf(Funcoes.INIRead(IniFile, "DOWNLOADXML", "DownloadEmailAutenticacao", "N") = "N", False, True)

        DownloadNFeSomenteValidadas = Funcoes.INIRead(IniFile, "DOWNLOADXML", "DownloadNFeSomenteValidadas", "N")
        DownloadNFeSomenteNaoValidadas = Funcoes.INIRead(IniFile, "DOWNLOADXML", "DownloadNFeSomenteNaoValidadas", "N")
        DownloadDestino = Funcoes.INIRead(IniFile, "DOWNLOADXML", "DownloadDestino", "")
        DataHoraImplantacaoDownloadXML = Funcoes.INIRead(IniFile, "DOWNLOADXML", "DataHoraImplantacaoDownloadXML", "")

        If DataHoraImplantacaoDownloadXML.Trim.Length = 0 Then
            DataHoraImplantacaoDownloadXML = Format(Now, "yyyy/MM/dd")
        End If

        DownloadSATNFC = Funcoes.INIRead(IniFile, "DOWNLOADSATNFC", "SATNFC", "N")
        DownloadUsuarioSATNFC = Funcoes.INIRead(IniFile, "DOWNLOADSATNFC", "DownloadUsuario", "")
        DownloadSenhaSATNFC = Funcoes.FormatCriptoInfoCliente(Funcoes.INIRead(IniFile, "DOWNLOADSATNFC", "DownloadSenha", ""), False)
        DownloadPathSATNFC = Funcoes.INIRead(IniFile, "DOWNLOADSATNFC", "DownloadPath", "")
        TipoExtracaoSATNFC = Funcoes.INIRead(IniFile, "DOWNLOADSATNFC", "TipoExtracaoSATNFC", "PLANILHA")

        ExecutarBuddyWin = Funcoes.INIRead(IniFile, "BUDDYWIN", "ExecutarBuddyWin", "N")

        DownloadEmailSATNFC = Funcoes.INIRead(IniFile, "DOWNLOADSATNFC", "DownloadEmail", "")
        DownloadDestinoSATNFC = Funcoes.INIRead(IniFile, "DOWNLOADSATNFC", "DownloadDestino", "")
        DataHoraImplantacaoDownloadSATNFC = Funcoes.INIRead(IniFile, "DOWNLOADSATNFC", "DataHoraImplantacaoDownloadSATNFC", "")
        DataHoraUltimoDownloadSATNFC = Funcoes.INIRead(IniFile, "DOWNLOADSATNFC", "DataHoraUltimoDownloadSATNFC", "")
        ArquivosCaixaEntrada = Funcoes.INIRead(IniFile, "DOWNLOADSATNFC", "ArquivosCaixaEntrada", "")

        If DataHoraImplantacaoDownloadSATNFC.Trim.Length = 0 Then
            DataHoraImplantacaoDownloadSATNFC = Format(Now, "yyyy/MM/dd")
        End If

        DownloadCTE = Funcoes.INIRead(IniFile, "BuddyWinCTE", "DOWNLOADCTE", "N")
        DownloadPathCTE = Funcoes.INIRead(IniFile, "BuddyWinCTE", "DownloadPathCTE", "")

        If ExecutarBuddyWin <> "S" Then
            ExecutarBuddyWin = Funcoes.INIRead(IniFile, "BuddyWinCTE", "ExecutarBuddyWin", "N")
        End If

        DownloadEmailCTE = Funcoes.INIRead(IniFile, "BuddyWinCTE", "DownloadEmailCTE", "")
        DownloadDestinoCTE = Funcoes.INIRead(IniFile, "BuddyWinCTE", "DownloadDestinoCTE", "")
        DataHoraImplantacaoDownloadCTE = Funcoes.INIRead(IniFile, "BuddyWinCTE", "DataHoraImplantacaoDownloadCTE", "")
        DownloadEmailSMTPCTE = Funcoes.INIRead(IniFile, "BuddyWinCTE", "DownloadEmailSMTP", "")
        DownloadEmailPortaCTE = Val(Funcoes.INIRead(IniFile, "BuddyWinCTE", "DownloadEmailPorta", ""))
        DownloadEmailUsuarioCTE = Funcoes.INIRead(IniFile, "BuddyWinCTE", "DownloadEmailUsuario", "")
        DownloadEmailSenhaCTE = Funcoes.INIRead(IniFile, "BuddyWinCTE", "DownloadEmailSenha", "")
        DownloadUsuarioCTE = Funcoes.INIRead(IniFile, "BuddyWinCTE", "DownloadUsuarioCTE", "")
        DataHoraUltimoDownloadCancCTE = Funcoes.INIRead(IniFile, "BuddyWinCTE", "DataHoraUltimoDownloadCancCTE", "")

        If DataHoraUltimoDownloadCancCTE.Trim.Length = 0 Then
            DataHoraUltimoDownloadCancCTE = Format(Now, "yyyy/MM/dd")
        End If

        DownloadCancSAT = Funcoes.INIRead(IniFile, "BuddyWinCancSAT", "DownloadCancSAT", "N")
        DownloadPathCancSAT = Funcoes.INIRead(IniFile, "BuddyWinCancSAT", "DownloadPathCancSAT", "")

        If ExecutarBuddyWin <> "S" Then
            ExecutarBuddyWin = Funcoes.INIRead(IniFile, "BuddyWinCancSAT", "ExecutarBuddyWin", "N")
        End If

        DownloadDestinoCancSAT = Funcoes.INIRead(IniFile, "BuddyWinCancSAT", "DownloadDestinoCancSAT", "")
        DataHoraImplantacaoDownloadCancSAT = Funcoes.INIRead(IniFile, "BuddyWinCancSAT", "DataHoraImplantacaoDownloadCancSAT", "")
        DownloadUsuarioCancSAT = Funcoes.INIRead(IniFile, "BuddyWinCTE", "DownloadUsuarioSAT", "")
        DataHoraUltimoDownloadCancSAT = Funcoes.INIRead(IniFile, "BuddyWinCTE", "DataHoraUltimoDownloadCancSAT", "")

        If DataHoraUltimoDownloadCancSAT.Trim.Length = 0 Then
            DataHoraUltimoDownloadCancSAT = Format(Now, "yyyy/MM/dd")
        End If

        DownloadEveCancNFE = Funcoes.INIRead(IniFile, "BuddyWinEveCancNFE", "DownloadEveCancNFE", "N")
        DownloadPathEveCancNFE = Funcoes.INIRead(IniFile, "BuddyWinEveCancNFE", "DownloadPathEveCancNFE", "")

        If ExecutarBuddyWin <> "S" Then
            ExecutarBuddyWin = Funcoes.INIRead(IniFile, "BuddyWinEveCancNFE", "ExecutarBuddyWin", "N")
        End If

        DownloadDestinoEveCancNFE = Funcoes.INIRead(IniFile, "BuddyWinEveCancNFE", "DownloadDestinoEveCancNFE", "")
        ' Each cancellation-event run mails its own recipient, and the XML download's when it has none.
        DownloadEmailEveCancNFE = Funcoes.INIRead(IniFile, "BuddyWinEveCancNFE", "DownloadEmailEveCancNFE", DownloadEmail)
        DataHoraImplantacaoDownloadEveCancNFE = Funcoes.INIRead(IniFile, "BuddyWinEveCancNFE", "DataHoraImplantacaoDownloadEveCancNFE", "")
        DownloadUsuarioEveCancNFE = Funcoes.INIRead(IniFile, "BuddyWinCTE", "DownloadUsuarioEveCancNFE", "")
        DataHoraUltimoDownloadEveCancNFE = Funcoes.INIRead(IniFile, "BuddyWinCTE", "DataHoraUltimoDownloadEveCancNFE", "")

        If DataHoraUltimoDownloadEveCancNFE.Trim.Length = 0 Then
            DataHoraUltimoDownloadEveCancNFE = Format(Now, "yyyy/MM/dd")
        End If

        DownloadEveCancNFC = Funcoes.INIRead(IniFile, "BuddyWinEveCancNFC", "DownloadEveCancNFC", "N")
        DownloadPathEveCancNFC = Funcoes.INIRead(IniFile, "BuddyWinEveCancNFC", "DownloadPathEveCancNFC", "")

        If ExecutarBuddyWin <> "S" Then
            ExecutarBuddyWin = Funcoes.INIRead(IniFile, "BuddyWinEveCancNFC", "ExecutarBuddyWin", "N")
        End If

        DownloadDestinoEveCancNFC = Funcoes.INIRead(IniFile, "BuddyWinEveCancNFC", "DownloadDestinoEveCancNFC", "")
        DownloadEmailEveCancNFC = Funcoes.INIRead(IniFile, "BuddyWinEveCancNFC", "DownloadEmailEveCancNFC", DownloadEmail)
        DataHoraImplantacaoDownloadEveCancNFC = Funcoes.INIRead(IniFile, "BuddyWinEveCancNFC", "DataHoraImplantacaoDownloadEveCancNFC", "")
        DownloadUsuarioEveCancNFC = Funcoes.INIRead(IniFile, "BuddyWinCTE", "DownloadUsuarioEveCancNFC", "")
        DataHoraUltimoDownloadEveCancNFC = Funcoes.INIRead(IniFile, "BuddyWinCTE", "DataHoraUltimoDownloadEveCancNFC", "")

        If DataHoraUltimoDownloadEveCancNFC.Trim.Length = 0 Then
            DataHoraUltimoDownloadEveCancNFC = Format(Now, "yyyy/MM/dd")
        End If

        DownloadEveCancCTE = Funcoes.INIRead(IniFile, "BuddyWinEveCancCTE", "DownloadEveCancCTE", "N")
        DownloadPathEveCancCTE = Funcoes.INIRead(IniFile, "BuddyWinEveCancCTE", "DownloadPathEveCancCTE", "")

        If ExecutarBuddyWin <> "S" Then
            ExecutarBuddyWin = Funcoes.INIRead(IniFile, "BuddyWinEveCancCTE", "ExecutarBuddyWin", "N")
        End If

        DownloadDestinoEveCancCTE = Funcoes.INIRead(IniFile, "BuddyWinEveCancCTE", "DownloadDestinoEveCancCTE", "")
        DownloadEmailEveCancCTE = Funcoes.INIRead(IniFile, "BuddyWinEveCancCTE", "DownloadEmailEveCancCTE", DownloadEmail)
        DataHoraImplantacaoDownloadEveCancCTE = Funcoes.INIRead(IniFile, "BuddyWinEveCancCTE", "DataHoraImplantacaoDownloadEveCancCTE", "")
        DownloadUsuarioCancCTE = Funcoes.INIRead(IniFile, "BuddyWinCTE", "DownloadUsuarioCancCTE", "")
        DataHoraUltimoDownloadEveCancCTE = Funcoes.INIRead(IniFile, "BuddyWinCTE", "DataHoraUltimoDownloadEveCancCTE", "")

        If DataHoraUltimoDownloadEveCancCTE.Trim.Length = 0 Then
            DataHoraUltimoDownloadEveCancCTE = Format(Now, "yyyy/MM/dd")
        End If

        OK = True

        Return OK

    End Function

End Class
