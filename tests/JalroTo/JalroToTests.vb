''' <summary>
''' JalroTo.exe, the transmission monitor: run as the README runs it (mono JalroTo.exe), each time
''' in a temporary folder holding a copy of the program and its RFD.INI; it reads the INI from its
''' own folder and, in the command-line mode, ends the process, so it runs as a child process.
''' DataUltimaAtualizacaoDiaria of today keeps it from the daily download of RFDRobo.exe. No SQL
''' Server answers (Mono has no OLE DB), so the inbox check finds the central base down.
''' </summary>
Public Class JalroToTests
    Implements IDisposable

    Private ReadOnly Pasta As String = IO.Path.Combine(IO.Path.GetTempPath(), "jalroto_" & Guid.NewGuid.ToString("N"))

    Public Sub New()
        IO.Directory.CreateDirectory(Pasta)
        For Each Arquivo As String In IO.Directory.GetFiles(AppDomain.CurrentDomain.BaseDirectory)
            Dim Nome As String = IO.Path.GetFileName(Arquivo)
            If Nome.EndsWith(".dll", StringComparison.OrdinalIgnoreCase) OrElse Nome.StartsWith("JalroTo.exe", StringComparison.OrdinalIgnoreCase) OrElse
               Nome.StartsWith("RaldaTor.exe", StringComparison.OrdinalIgnoreCase) OrElse Nome.StartsWith("TorreNo.exe", StringComparison.OrdinalIgnoreCase) Then
                IO.File.Copy(Arquivo, IO.Path.Combine(Pasta, Nome))
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Try
            IO.Directory.Delete(Pasta, True)
        Catch ex As IO.IOException
        End Try
    End Sub

    Private Function Caminho(ByVal Nome As String) As String
        Return IO.Path.Combine(Pasta, Nome)
    End Function

    Private Sub GravaIni()
        IO.File.WriteAllLines(Caminho("RFD.INI"), {
            "[RFDRobo]", "DataUltimaAtualizacaoDiaria=" & Date.Today.ToString("yyyy/MM/dd"),
            "[RFDMONITORSERVICES]", "ServidorTelveza=sql.teste.invalid",
            "PathCaixaEntrada=" & Caminho("cx"), "PathCaixaEntradaXML=" & Caminho("cxml"),
            "PathErros=" & Caminho("erros"), "PathLixeira=" & Caminho("lixeira"),
            "EnviarXMLCentralizador=S", "QtdeLimiteArquivosECFSubir=10", "QtdeLimiteArquivosXMLSubir=10"})
    End Sub

    ''' <summary>Runs mono JalroTo.exe in the folder; gives its output and the operation log.</summary>
    Private Function RodaJalroTo(ByVal Argumentos As String) As String
        Assert.True(IO.File.Exists(Caminho("JalroTo.exe")), "JalroTo.exe não foi gerado")
        Dim Inicio As New ProcessStartInfo("mono", """" & Caminho("JalroTo.exe") & """ " & Argumentos)
        Inicio.UseShellExecute = False
        Inicio.RedirectStandardOutput = True
        Inicio.RedirectStandardError = True
        Inicio.WorkingDirectory = Pasta
        Inicio.EnvironmentVariables("MONO_IOMAP") = "all"
        ' The program writes its messages, accents included, in UTF-8 whatever locale the runner has.
        Inicio.EnvironmentVariables("LC_ALL") = "C.UTF-8"
        Inicio.StandardOutputEncoding = Text.Encoding.UTF8
        Inicio.StandardErrorEncoding = Text.Encoding.UTF8
        Dim Saida As String
        Using Programa As Process = Process.Start(Inicio)
            Dim Erros = Programa.StandardError.ReadToEndAsync()
            Saida = Programa.StandardOutput.ReadToEnd()
            If Not Programa.WaitForExit(120000) Then Programa.Kill()
            Saida &= Erros.Result
        End Using
        Dim Logs As String = Caminho("LogOperacao")
        If IO.Directory.Exists(Logs) Then
            For Each Log As String In IO.Directory.GetFiles(Logs)
                Saida &= vbLf & IO.File.ReadAllText(Log)
            Next
        End If
        Return Saida
    End Function

    ''' <summary>An ECF movement: E01 with the serial at 4, the CNPJ at 99 and the date at 128.</summary>
    Private Shared Function ArquivoECF(ByVal Cnpj As String) As String
        Return "E01" & "FAB123".PadRight(20) & "".PadRight(75) & Cnpj & "".PadRight(15) & "20240315" & vbCrLf & "E02x" & vbCrLf & "E12x" & vbCrLf
    End Function

    <Xunit.Fact>
    Public Sub Executar_LeORFDINIEMantemOECFNaCaixaComABaseCentralFora()
        GravaIni()
        IO.Directory.CreateDirectory(Caminho("cx"))
        IO.File.WriteAllText(Caminho(IO.Path.Combine("cx", "ecf1.txt")), ArquivoECF("12345678000199"))

        Dim Saida As String = RodaJalroTo("")

        Assert.Contains("Efetuando a Leitura de Parâmetros (INI) no JalroTo", Saida)
        Assert.Contains("Validando Arquivo", Saida)
        Assert.Contains("Erro - Base Central (sql.teste.invalid) Não Respondeu na Validação da Caixa de Entrada", Saida)
        Assert.Contains("RFDMonitor - JalroTo Concluído", Saida)
        Assert.True(IO.File.Exists(Caminho(IO.Path.Combine("cx", "ecf1.txt"))), "o ECF deve ficar na caixa de entrada")
    End Sub

    <Xunit.Fact>
    Public Sub Executar_SemRFDINIParaAntesDeQualquerTransmissao()
        Dim Saida As String = RodaJalroTo("")

        Assert.Contains("Arquivo RFD.INI Não Localizado. Processamento Interrompido.", Saida)
        Assert.DoesNotContain("INICIO DE PROCESSAMENTO", Saida)
    End Sub

    <Xunit.Fact>
    Public Sub LinhaDeComando_PEINERARSobeOsXMLsDaPastaDadaEOsMantemComABaseCentralFora()
        GravaIni()
        Dim Peneira As String = Caminho("peneira")
        IO.Directory.CreateDirectory(Peneira)
        IO.File.WriteAllText(IO.Path.Combine(Peneira, "nota1.xml"),
            "<?xml version=""1.0"" encoding=""UTF-8""?><nfeProc xmlns=""http://www.portalfiscal.inf.br/nfe"" versao=""4.00""><NFe><infNFe Id=""NFe35240312345678000199550010000000011000000019"" versao=""4.00"">" &
            "<ide><cUF>35</cUF><mod>55</mod><serie>1</serie><nNF>1</nNF><dhEmi>2024-03-15T10:00:00-03:00</dhEmi><tpNF>1</tpNF><tpAmb>1</tpAmb></ide>" &
            "<emit><CNPJ>12345678000199</CNPJ><xNome>EMIT</xNome></emit><dest><CNPJ>98765432000188</CNPJ><xNome>DEST</xNome></dest></infNFe></NFe>" &
            "<protNFe versao=""4.00""><infProt><tpAmb>1</tpAmb><chNFe>35240312345678000199550010000000011000000019</chNFe><nProt>135240000000001</nProt><cStat>100</cStat></infProt></protNFe></nfeProc>")

        Dim Saida As String = RodaJalroTo("""PEINERAR;1;2;3;" & Peneira & """")

        Assert.Contains("SubidaTurbinada - Modo: PEINERAR - Parametros: 1;2;3 - Pasta: " & Peneira, Saida)
        Assert.Contains("98765432000188 - Erro - Base Central (sql.teste.invalid) Não Respondeu", Saida)
        Assert.True(IO.File.Exists(IO.Path.Combine(Peneira, "nota1.xml")))
        Assert.DoesNotContain("JalroTo Concluído", Saida)
    End Sub

    <Xunit.Fact>
    Public Sub EventosCanceladosNFC_SeguemParaODestinatarioDaPropriaSecao()
        GravaIni()
        IO.File.AppendAllLines(Caminho("RFD.INI"), {"[DOWNLOADXML]", "DownloadEmail=xml@teste.invalid", "[BuddyWinEveCancNFC]", "DownloadEveCancNFC=S",
                                                    "ExecutarBuddyWin=S", "DownloadDestinoEveCancNFC=EMAIL", "DownloadEmailEveCancNFC=cancnfc@teste.invalid"})

        Dim Saida As String = RodaJalroTo("")

        Assert.Contains("Executando para o Destino: cancnfc@teste.invalid", Saida)
    End Sub

    <Xunit.Fact>
    Public Sub LinhaDeComando_ComMenosDeQuatroCamposTerminaRegistrandoOErro()
        GravaIni()

        Dim Saida As String = RodaJalroTo("TURBINADO")

        Assert.Contains("Quantidade de Parametros Insuficiente na Linha de Comando: TURBINADO", Saida)
        Assert.DoesNotContain("IndexOutOfRangeException", Saida)
    End Sub

    <Xunit.Fact>
    Public Sub RecusaDoCentralizador_ManutencaoTrialEStatus()
        Dim Manutencao, Trial As Boolean
        Dim Hoje As Date = New Date(2024, 3, 15)

        Assert.Contains("Manutenção", TORROREXFuncoes.RFDMonitorValidaCaixaEntrada.RecusaDoCentralizador("A", "M", DBNull.Value, Hoje, Manutencao, Trial))
        Assert.True(Manutencao)

        Assert.Equal("", TORROREXFuncoes.RFDMonitorValidaCaixaEntrada.RecusaDoCentralizador("A", "T", New Date(2024, 3, 15), Hoje, Manutencao, Trial))
        Assert.True(Trial)
        Assert.False(Manutencao)

        Assert.Contains("Trial/Teste do Centralizador Expirado", TORROREXFuncoes.RFDMonitorValidaCaixaEntrada.RecusaDoCentralizador("A", "T", New Date(2024, 3, 14), Hoje, Manutencao, Trial))
        Assert.False(Trial)
        Assert.Contains("Expirado", TORROREXFuncoes.RFDMonitorValidaCaixaEntrada.RecusaDoCentralizador("A", "T", DBNull.Value, Hoje, Manutencao, Trial))

        Assert.Contains("Centralizador Não Está Ativo", TORROREXFuncoes.RFDMonitorValidaCaixaEntrada.RecusaDoCentralizador("A", "I", DBNull.Value, Hoje, Manutencao, Trial))
        Assert.Contains("Caixa de Entrada Não Está Ativa", TORROREXFuncoes.RFDMonitorValidaCaixaEntrada.RecusaDoCentralizador("I", "A", DBNull.Value, Hoje, Manutencao, Trial))
        Assert.Equal("", TORROREXFuncoes.RFDMonitorValidaCaixaEntrada.RecusaDoCentralizador("A", "A", DBNull.Value, Hoje, Manutencao, Trial))
    End Sub

End Class
