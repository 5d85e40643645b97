''' <summary>
''' RFDRobo.exe, the e-mail robot: run as the README runs it (mono RFDRobo.exe), each time in a
''' temporary folder holding a copy of the program, its RFD.INI and the Outlook stand-in's store
''' (the folder Outlook beside the program, one file a mail, that file its attachment). The program
''' reads RFD.INI and the store from its own folder and ends the process, so it runs as a child
''' process. DestinoEnvioModo=2 keeps it from the version check, which would download from the web.
''' </summary>
Public Class RFDRoboTests
    Implements IDisposable

    Private ReadOnly Pasta As String = IO.Path.Combine(IO.Path.GetTempPath(), "rfdrobo_" & Guid.NewGuid.ToString("N"))

    Public Sub New()
        IO.Directory.CreateDirectory(CaixaDeEntrada)
        Dim Origem As String = AppDomain.CurrentDomain.BaseDirectory
        For Each Arquivo As String In IO.Directory.GetFiles(Origem)
            Dim Nome As String = IO.Path.GetFileName(Arquivo)
            If Nome.EndsWith(".dll", StringComparison.OrdinalIgnoreCase) OrElse Nome.StartsWith("RFDRobo.exe", StringComparison.OrdinalIgnoreCase) Then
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

    Private ReadOnly Property CaixaDeEntrada As String
        Get
            Return IO.Path.Combine(Pasta, "Outlook", "Caixa de Entrada")
        End Get
    End Property

    Private ReadOnly Property ItensExcluidos As String
        Get
            Return IO.Path.Combine(Pasta, "Outlook", "Itens Excluídos")
        End Get
    End Property

    Private Function Caminho(ByVal Nome As String) As String
        Return IO.Path.Combine(Pasta, Nome)
    End Function

    Private Sub GravaIni(ParamArray Linhas As String())
        IO.File.WriteAllLines(Caminho("RFD.INI"), Linhas)
    End Sub

    ''' <summary>A mail in Outlook's inbox, with the one attachment Nome.</summary>
    Private Sub Email(ByVal Nome As String, ByVal Conteudo As String)
        IO.File.WriteAllText(IO.Path.Combine(CaixaDeEntrada, Nome), Conteudo)
    End Sub

    Private Shared Function Arquivos(ByVal Diretorio As String) As String()
        If Not IO.Directory.Exists(Diretorio) Then Return New String() {}
        Return IO.Directory.GetFiles(Diretorio).Select(Function(A) IO.Path.GetFileName(A)).OrderBy(Function(A) A, StringComparer.Ordinal).ToArray()
    End Function

    ''' <summary>Runs mono RFDRobo.exe in the folder; gives its output and the operation logs.</summary>
    Private Function RodaRobo() As String
        Dim Inicio As New ProcessStartInfo("mono", """" & Caminho("RFDRobo.exe") & """")
        Inicio.UseShellExecute = False
        Inicio.RedirectStandardOutput = True
        Inicio.RedirectStandardError = True
        Inicio.WorkingDirectory = Pasta
        Inicio.EnvironmentVariables("MONO_IOMAP") = "all"
        ' The robot writes its messages, accents included, in UTF-8 whatever locale the runner has.
        Inicio.EnvironmentVariables("LC_ALL") = "C.UTF-8"
        Inicio.StandardOutputEncoding = Text.Encoding.UTF8
        Inicio.StandardErrorEncoding = Text.Encoding.UTF8
        Dim Saida As String
        Using Robo As Process = Process.Start(Inicio)
            Dim Erros = Robo.StandardError.ReadToEndAsync()
            Saida = Robo.StandardOutput.ReadToEnd()
            If Not Robo.WaitForExit(120000) Then Robo.Kill()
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

    Private Const NFe As String = "<?xml version=""1.0"" encoding=""UTF-8""?><nfeProc xmlns=""http://www.portalfiscal.inf.br/nfe"" versao=""4.00""><NFe><infNFe Id=""NFe1""><ide><cUF>35</cUF></ide></infNFe></NFe></nfeProc>"
    Private Const CTe As String = "<?xml version=""1.0"" encoding=""UTF-8""?><cteProc xmlns=""http://www.portalfiscal.inf.br/cte"" versao=""3.00""><CTe><infCte Id=""CTe1""><ide><cUF>35</cUF></ide></infCte></CTe></cteProc>"
    Private Const CFe As String = "<?xml version=""1.0"" encoding=""UTF-8""?><CFe><infCFe Id=""CFe1""><ide><cUF>35</cUF></ide></infCFe></CFe>"

    Private Function IniXML(ByVal Limite As Integer) As String()
        Return {"[RFDMONITORSERVICES]", "DestinoEnvioModo=2",
                "[POP]", "XML=S", "ECF=N", "IDServidorAPP=APP01",
                "PathSalvarAnexos=" & Caminho("CaixaEntradaXML"), "txtPathTemp=" & Caminho("Temp"), "LimitePorRodada=" & Limite}
    End Function

    <Xunit.Fact>
    Public Sub RoboXML_SalvaOsXMLFiscaisDosEmailsNaCaixaDoJalroToERecusaOResto()
        GravaIni(IniXML(30))
        Email("35240101234567000189550010000000011000000019-nfe.xml", NFe)
        Email("cte.xml", CTe)
        Email("cfe.xml", CFe)
        Email("pedido.xml", "<?xml version=""1.0""?><pedido><item>1</item></pedido>")
        Email("leiame.txt", "texto")
        ' WinRAR is found through the Windows registry: here the archive fails, and the round goes on.
        Email("notas.zip", "PK")

        Dim Saida As String = RodaRobo()

        Xunit.Assert.Contains("RFDRobo Concluído", Saida)
        Xunit.Assert.Equal({"35240101234567000189550010000000011000000019-nfe.xml", "cfe.xml", "cte.xml"}, Arquivos(Caminho("CaixaEntradaXML")))
        Xunit.Assert.Contains("pedido.xml - XML Recusado", Saida)
        Xunit.Assert.Contains("leiame.txt - Anexo Recusado", Saida)
        Xunit.Assert.Empty(Arquivos(CaixaDeEntrada))
        Xunit.Assert.Equal(6, Arquivos(ItensExcluidos).Length)
    End Sub

    <Xunit.Fact>
    Public Sub RoboXML_LeNoMaximoLimitePorRodadaEmails()
        GravaIni(IniXML(2))
        Email("a-nfe.xml", NFe)
        Email("b-nfe.xml", NFe)
        Email("c-nfe.xml", NFe)

        RodaRobo()

        Xunit.Assert.Equal({"a-nfe.xml", "b-nfe.xml"}, Arquivos(Caminho("CaixaEntradaXML")))
        Xunit.Assert.Equal({"c-nfe.xml"}, Arquivos(CaixaDeEntrada))
    End Sub

    <Xunit.Fact>
    Public Sub RoboECF_SalvaNaCaixaDeEntradaDosECFOsAnexosQuePassamNoFiltro()
        GravaIni("[RFDMONITORSERVICES]", "DestinoEnvioModo=2", "PathCaixaEntrada=" & Caminho("CaixaEntradaECF"), "searchPatterPadrao=*.txt",
                 "[POP]", "XML=N", "ECF=S")
        Email("ecf.txt", "E01|")
        Email("logo.png", "png")

        Dim Saida As String = RodaRobo()

        Xunit.Assert.Equal({"ecf.txt"}, Arquivos(Caminho("CaixaEntradaECF")))
        Xunit.Assert.Contains("logo.png - Anexo Recusado pelo Filtro", Saida)
        Xunit.Assert.Empty(Arquivos(CaixaDeEntrada))
    End Sub

    <Xunit.Fact>
    Public Sub SemRFDINI_NaoLeEmails()
        Email("a-nfe.xml", NFe)

        Dim Saida As String = RodaRobo()

        Xunit.Assert.Contains("RFD.INI Não Localizado", Saida)
        Xunit.Assert.Equal({"a-nfe.xml"}, Arquivos(CaixaDeEntrada))
    End Sub

    <Xunit.Fact>
    Public Sub XMLeECFLigadosJuntos_NaoLeEmails()
        GravaIni("[RFDMONITORSERVICES]", "DestinoEnvioModo=2", "PathCaixaEntrada=" & Caminho("CaixaEntradaECF"),
                 "[POP]", "XML=S", "ECF=S", "PathSalvarAnexos=" & Caminho("CaixaEntradaXML"))
        Email("a-nfe.xml", NFe)

        Dim Saida As String = RodaRobo()

        Xunit.Assert.Contains("Parâmetros XML e ECF incorretos", Saida)
        Xunit.Assert.Equal({"a-nfe.xml"}, Arquivos(CaixaDeEntrada))
    End Sub

End Class
