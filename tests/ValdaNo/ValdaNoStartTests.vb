''' <summary>
''' ValdaNo.exe, the batch service: run as the README runs it (mono ValdaNo.exe), each time in a
''' temporary folder holding a copy of the program and its VALDANO.INI. The program reads the INI
''' and writes LogOperacao in its own folder and ends the process, so it runs as a child process.
''' Mono has no OLE DB: the request loop stops at the connection to the central base.
''' </summary>
Public Class ValdaNoStartTests
    Implements IDisposable

    Private ReadOnly Pasta As String = IO.Path.Combine(IO.Path.GetTempPath(), "valdano_" & Guid.NewGuid.ToString("N"))

    Public Sub New()
        IO.Directory.CreateDirectory(Pasta)
        Dim Origem As String = AppDomain.CurrentDomain.BaseDirectory
        For Each Arquivo As String In IO.Directory.GetFiles(Origem)
            Dim Nome As String = IO.Path.GetFileName(Arquivo)
            If Nome.EndsWith(".dll", StringComparison.OrdinalIgnoreCase) OrElse Nome.StartsWith("ValdaNo.exe", StringComparison.OrdinalIgnoreCase) Then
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

    Private ReadOnly Property Ini As String
        Get
            Return IO.Path.Combine(Pasta, "VALDANO.INI")
        End Get
    End Property

    ''' <summary>Runs mono ValdaNo.exe in the folder; gives its exit code, its output and the logs.</summary>
    Private Function RodaValdaNo(ByRef CodigoSaida As Integer) As String
        Dim Inicio As New ProcessStartInfo("mono", """" & IO.Path.Combine(Pasta, "ValdaNo.exe") & """")
        Inicio.UseShellExecute = False
        Inicio.RedirectStandardOutput = True
        Inicio.RedirectStandardError = True
        Inicio.WorkingDirectory = Pasta
        Inicio.EnvironmentVariables("MONO_IOMAP") = "all"
        Dim Saida As String
        Using Servico As Process = Process.Start(Inicio)
            Dim Erros = Servico.StandardError.ReadToEndAsync()
            Saida = Servico.StandardOutput.ReadToEnd()
            If Not Servico.WaitForExit(60000) Then Servico.Kill()
            Saida &= Erros.Result
            CodigoSaida = Servico.ExitCode
        End Using
        Dim Logs As String = IO.Path.Combine(Pasta, "LogOperacao")
        If IO.Directory.Exists(Logs) Then
            For Each Log As String In IO.Directory.GetFiles(Logs)
                Saida &= vbLf & IO.File.ReadAllText(Log)
            Next
        End If
        Return Saida
    End Function

    <Xunit.Fact>
    Public Sub InterromperProcessamentoS_TerminaSemLogarNemReescreverOINI()
        IO.File.WriteAllLines(Ini, {"[VALDANO]", "ServidorCelera=sql.teste.invalid", "InterromperProcessamento=S"})
        Dim Antes As String = IO.File.ReadAllText(Ini)
        Dim Codigo As Integer

        Dim Saida As String = RodaValdaNo(Codigo)

        Xunit.Assert.Equal(0, Codigo)
        Xunit.Assert.DoesNotContain("Parametros Desta", Saida)
        Xunit.Assert.Equal(Antes, IO.File.ReadAllText(Ini))
    End Sub

    <Xunit.Fact>
    Public Sub Execucao_GravaOsPadroesNoINILogaOsParametrosEChegaAConexaoDaPrimeiraSolicitacao()
        IO.File.WriteAllLines(Ini, {"[VALDANO]", "ServidorCelera=sql.teste.invalid", "InterromperProcessamento=N",
                                    "IDServidorAPP=APP01", "ExecutarRFDWSSetup=N", "ExecutarPVASefaz=N"})
        Dim Codigo As Integer

        Dim Saida As String = RodaValdaNo(Codigo)

        Dim Gravado As String = IO.File.ReadAllText(Ini)
        Xunit.Assert.Contains("ExecutarPVAFederal=S", Gravado)
        Xunit.Assert.Contains("ExecutarPVASefaz=N", Gravado)
        Xunit.Assert.Contains("QtdeEstoqueTreadsNoPool=3", Gravado)
        Xunit.Assert.Contains("PathGeracaoArquivoPVAFederal=C:\Temp", Gravado)
        Xunit.Assert.Contains("IDServidorAPP: APP01", Saida)
        Xunit.Assert.Contains("ServidorMYGASGER: sql.teste.invalid", Saida)
        Xunit.Assert.Contains("ExecutarPVAFederal: S", Saida)
        Xunit.Assert.Contains("ProcessarMultiThread: S", Saida)
        Xunit.Assert.DoesNotContain("VIRADOS", Saida)
        ' The loop of requests begins with the connection to the central base (OleDb).
        Xunit.Assert.Contains("ValdaNoStart.AtendeSolicitacoes", Saida)
        Xunit.Assert.Contains("OleDb", Saida)
    End Sub

    <Xunit.Fact>
    Public Sub ModoSetup_DesligaAsOutrasTarefasEUmaThreadSoEGravaIssoNoINI()
        IO.File.WriteAllLines(Ini, {"[VALDANO]", "ServidorCelera=sql.teste.invalid", "InterromperProcessamento=N",
                                    "ExecutarRFDWSSetup=S", "QtdeEstoqueTreadsNoPool=5", "ExecutarPVAFederal=S",
                                    "ExecutarRFDWS=S", "ExecutarCriarDBCentralizador=N"})
        Dim Codigo As Integer

        Dim Saida As String = RodaValdaNo(Codigo)

        Dim Gravado As String = IO.File.ReadAllText(Ini)
        Xunit.Assert.Contains("QtdeEstoqueTreadsNoPool=1", Gravado)
        Xunit.Assert.Contains("ExecutarPVAFederal=N", Gravado)
        Xunit.Assert.Contains("ExecutarRFDWS=N", Gravado)
        Xunit.Assert.Contains("ExecutarCriarDBCentralizador=N", Gravado)
        Xunit.Assert.Contains("ExecutarSetupCaixaEntrada=S", Gravado)
        Xunit.Assert.Contains("VIRADOS por Conta de ExecutarRFDWSSetup = S", Saida)
        Xunit.Assert.Contains("ProcessarMultiThread: N", Saida)
    End Sub

End Class
