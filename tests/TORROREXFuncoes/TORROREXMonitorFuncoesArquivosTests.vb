''' <summary>
''' Keeps the INI files of the program's folder (RFD.INI, TORROREX.INI) as they were around the
''' tests that write them, and runs those tests one at a time.
''' </summary>
<CollectionDefinition("INIs da pasta do programa", DisableParallelization:=True)>
Public Class INIsDaPastaDoProgramaCollection
End Class

Public Class INIDaPastaDoPrograma
    Implements IDisposable

    Public ReadOnly Caminho As String
    Private ReadOnly Copia As Byte()

    Public Sub New(ByVal Nome As String)
        Caminho = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, Nome)
        If File.Exists(Caminho) Then Copia = File.ReadAllBytes(Caminho)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If Copia Is Nothing Then
            If File.Exists(Caminho) Then File.Delete(Caminho)
        Else
            File.WriteAllBytes(Caminho, Copia)
        End If
    End Sub
End Class

''' <summary>
''' INI files, logs and files of TORROREXMonitorFuncoes: INIRead/INIWrite with the caller's
''' default, the logs the callers name, the CSV export, the inbox filters and the ECF records.
''' </summary>
Public Class TORROREXMonitorFuncoesArquivosTests
    Implements IDisposable

    Private ReadOnly Pasta As String = Path.Combine(Path.GetTempPath(), "h3_arquivos_" & Guid.NewGuid.ToString("N"))

    Public Sub New()
        Directory.CreateDirectory(Pasta)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(Pasta, True)
    End Sub

    ' ---- INI ----

    <Fact>
    Public Sub INIWrite_EINIRead_GravamELeemAChave()
        Dim Ini As String = Path.Combine(Pasta, "RFD.INI")
        TORROREXMonitorFuncoes.INIWrite(Ini, "RFDMONITORSERVICES", "Centralizador", "0042")
        Assert.Equal("0042", TORROREXMonitorFuncoes.INIRead(Ini, "RFDMONITORSERVICES", "Centralizador", ""))
    End Sub

    <Fact>
    Public Sub INIRead_ArquivoSecaoOuChaveAusenteDaOPadraoDoChamador()
        Dim Ini As String = Path.Combine(Pasta, "X.INI")
        Assert.Equal("S", TORROREXMonitorFuncoes.INIRead(Ini, "VALDANO", "InterromperProcessamento", "S"))
        File.WriteAllText(Ini, "[VALDANO]" & vbCrLf & "Outra=1" & vbCrLf)
        Assert.Equal("3", TORROREXMonitorFuncoes.INIRead(Ini, "VALDANO", "QtdeEstoqueTreadsNoPool", "3"))
        Assert.Equal("*.*", TORROREXMonitorFuncoes.INIRead(Ini, "OUTRA", "Outra", "*.*"))
    End Sub

    <Fact>
    Public Sub INIRead_SecaoEChaveSemDiferencaDeCaixaValorSemEspacosNemAspas()
        Dim Ini As String = Path.Combine(Pasta, "X.INI")
        File.WriteAllText(Ini, "[RfdMonitorServices]" & vbCrLf & "; comentario=nao" & vbCrLf & "  servidortelveza =  ""sql.teste.example""  " & vbCrLf & "Vazia=" & vbCrLf)
        Assert.Equal("sql.teste.example", TORROREXMonitorFuncoes.INIRead(Ini, "RFDMONITORSERVICES", "ServidorTelveza", "padrao"))
        ' A key that is there with no value gives "", not the default.
        Assert.Equal("", TORROREXMonitorFuncoes.INIRead(Ini, "RFDMONITORSERVICES", "Vazia", "padrao"))
    End Sub

    <Fact>
    Public Sub INIWrite_TrocaALinhaNoLugarEChaveNovaVaiParaOFimDaSuaSecao()
        Dim Ini As String = Path.Combine(Pasta, "X.INI")
        File.WriteAllText(Ini, "[A]" & vbCrLf & "K1=1" & vbCrLf & "K2=2" & vbCrLf & vbCrLf & "[B]" & vbCrLf & "K1=b" & vbCrLf)
        TORROREXMonitorFuncoes.INIWrite(Ini, "a", "k1", "novo")
        TORROREXMonitorFuncoes.INIWrite(Ini, "A", "K3", "3")
        TORROREXMonitorFuncoes.INIWrite(Ini, "C", "K1", "c")
        Assert.Equal({"[A]", "k1=novo", "K2=2", "K3=3", "", "[B]", "K1=b", "", "[C]", "K1=c"}, File.ReadAllLines(Ini))
    End Sub

    <Fact>
    Public Sub INIWrite_MantemOsAcentosDoArquivoANSI()
        Dim Ini As String = Path.Combine(Pasta, "X.INI")
        File.WriteAllBytes(Ini, System.Text.Encoding.GetEncoding(1252).GetBytes("[DANFE]" & vbCrLf & "EmitenteLinha1=São Paulo" & vbCrLf))
        TORROREXMonitorFuncoes.INIWrite(Ini, "DANFE", "DanfeDecUnit", "4")
        Assert.Equal("São Paulo", TORROREXMonitorFuncoes.INIRead(Ini, "DANFE", "EmitenteLinha1", ""))
        Dim Bytes As Byte() = File.ReadAllBytes(Ini)
        Assert.Contains(CByte(&HE3), Bytes)
        Assert.DoesNotContain(CByte(&HC3), Bytes)
    End Sub

    ' ---- logs ----

    <Fact>
    Public Sub GravaLogOperacao_AcrescentaUmaLinhaComOsCamposNoArquivoDado()
        Dim Log As String = Path.Combine(Pasta, "LOG_AdHoc.TXT")
        TORROREXMonitorFuncoes.GravaLogOperacao("arq.xml", "11222333000181", "Primeira", Log)
        TORROREXMonitorFuncoes.GravaLogOperacao("", "", "Segunda", Log)
        Dim Linhas As String() = File.ReadAllLines(Log)
        Assert.Equal(2, Linhas.Length)
        Assert.Matches("^\d{2}/\d{2}/\d{4} \d{2}:\d{2}:\d{2} - arq\.xml - 11222333000181 - Primeira$", Linhas(0))
        Assert.Matches("^\d{2}/\d{2}/\d{4} \d{2}:\d{2}:\d{2} - Segunda$", Linhas(1))
    End Sub

    <Fact>
    Public Sub GravaLogOperacao_NomeSemPastaVaiParaLogOperacaoDaPastaDoPrograma()
        Dim Nome As String = "h3_teste_" & Guid.NewGuid.ToString("N") & ".txt"
        Dim Esperado As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "LogOperacao", Nome)
        Try
            TORROREXMonitorFuncoes.GravaLogOperacao("", "", "No LogOperacao", Nome)
            Assert.EndsWith(" - No LogOperacao", File.ReadAllText(Esperado).TrimEnd)
        Finally
            If File.Exists(Esperado) Then File.Delete(Esperado)
        End Try
    End Sub

    <Fact>
    Public Sub GravaLogOperacao_PastaQueNaoSePodeCriarNaoLevantaErro()
        Dim Bloqueio As String = Path.Combine(Pasta, "arquivo")
        File.WriteAllText(Bloqueio, "")
        TORROREXMonitorFuncoes.GravaLogOperacao("", "", "Sem pasta", Path.Combine(Bloqueio, "log.txt"))
        Assert.False(File.Exists(Path.Combine(Bloqueio, "log.txt")))
    End Sub

    <Fact>
    Public Sub NovaGravaLogOperacao_EscreveNoLogDoDiaComOProcesso()
        Dim Marca As String = Guid.NewGuid.ToString("N")
        TORROREXMonitorFuncoes.NovaGravaLogOperacao("", "", "RevisaoRFDWSIncluirProdutosAsinc", Marca)
        Dim Log As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "LogOperacao", "LogOperacao_" & Format(Now, "yyyyMMdd") & ".txt")
        Assert.Contains("[RevisaoRFDWSIncluirProdutosAsinc] " & Marca, File.ReadAllText(Log))
    End Sub

    ' ---- files ----

    <Fact>
    Public Sub DatatableToCSV_GravaCabecalhoELinhasNoCaminhoDadoComAspasOndePreciso()
        Dim Dados As New DataSet
        Dim T As DataTable = Dados.Tables.Add("Tabela")
        T.Columns.Add("Chave")
        T.Columns.Add("Nome")
        T.Columns.Add("Valor", GetType(Decimal))
        T.Rows.Add("3524", "Loja; Centro", 10.5D)
        T.Rows.Add("3525", "Diz ""oi""", DBNull.Value)
        Dim Arquivo As String = Path.Combine(Pasta, "31012024-1000-NFC")
        TORROREXMonitorFuncoes.DatatableToCSV(Dados, Arquivo, ";")
        Dim Linhas As String() = File.ReadAllLines(Arquivo)
        Assert.Equal("Chave;Nome;Valor", Linhas(0))
        Assert.Equal("3524;""Loja; Centro"";" & 10.5D.ToString, Linhas(1))
        Assert.Equal("3525;""Diz """"oi"""""";", Linhas(2))
    End Sub

    <Fact>
    Public Sub ExtensaoValidaRoboXML_SoArquivoXML()
        Assert.True(TORROREXMonitorFuncoes.ExtensaoValidaRoboXML("35240111222333000181550010000000011000000019-nfe.XML"))
        Assert.True(TORROREXMonitorFuncoes.ExtensaoValidaRoboXML("nota.xml"))
        Assert.False(TORROREXMonitorFuncoes.ExtensaoValidaRoboXML("nota.zip"))
        Assert.False(TORROREXMonitorFuncoes.ExtensaoValidaRoboXML("xml"))
    End Sub

    <Fact>
    Public Sub DataHoraUltimoPacoteSetupAtualizacao_DaADataDosArquivosDoPrograma()
        Dim Texto As String = TORROREXMonitorFuncoes.DataHoraUltimoPacoteSetupAtualizacao()
        Assert.Matches("^\d{2}/\d{2}/\d{4} \d{2}:\d{2}$", Texto)
    End Sub

    <Fact>
    Public Sub ProcessosRFDMonitorFechados_SemOutroProgramaDaSuiteAbertoDaTrue()
        Assert.True(TORROREXMonitorFuncoes.ProcessosRFDMonitorFechados())
    End Sub

    ' ---- ECF records ----

    <Fact>
    Public Sub TamanhoRegistroOK_MarcaOsRegistrosEGuardaOTamanhoDoE01()
        Dim Tamanho As String = ""
        Dim E01, E02, E12, E13, E14, E15, E16, E17, E18, E21 As Boolean
        Assert.True(TORROREXMonitorFuncoes.TamanhoRegistroOK("E01" & New String("X"c, 163), Tamanho, E01, E02, E12, E13, E14, E15, E16, E17, E18, E21))
        Assert.True(TORROREXMonitorFuncoes.TamanhoRegistroOK("E14" & New String("1"c, 188), Tamanho, E01, E02, E12, E13, E14, E15, E16, E17, E18, E21))
        Assert.True(E01)
        Assert.True(E14)
        Assert.False(E12)
        Assert.Equal(166, Val(Tamanho))
    End Sub

    <Fact>
    Public Sub TamanhoRegistroOK_RegistroDoMesmoTipoComOutroTamanhoEhRecusado()
        Dim Tamanho As String = ""
        Dim E01, E02, E12, E13, E14, E15, E16, E17, E18, E21 As Boolean
        Assert.True(TORROREXMonitorFuncoes.TamanhoRegistroOK("E15" & New String("0"c, 50), Tamanho, E01, E02, E12, E13, E14, E15, E16, E17, E18, E21))
        Assert.True(TORROREXMonitorFuncoes.TamanhoRegistroOK("E15" & New String("9"c, 50), Tamanho, E01, E02, E12, E13, E14, E15, E16, E17, E18, E21))
        Assert.False(TORROREXMonitorFuncoes.TamanhoRegistroOK("E15" & New String("9"c, 49), Tamanho, E01, E02, E12, E13, E14, E15, E16, E17, E18, E21))
    End Sub

    <Theory>
    <InlineData("")>
    <InlineData("X01ABC")>
    <InlineData("EAB123")>
    Public Sub TamanhoRegistroOK_LinhaQueNaoEhRegistroECFEhRecusada(ByVal Linha As String)
        Dim Tamanho As String = ""
        Dim E01, E02, E12, E13, E14, E15, E16, E17, E18, E21 As Boolean
        Assert.False(TORROREXMonitorFuncoes.TamanhoRegistroOK(Linha, Tamanho, E01, E02, E12, E13, E14, E15, E16, E17, E18, E21))
    End Sub

    <Theory>
    <InlineData("E14000", "", True)>
    <InlineData("E03000", "", False)>
    <InlineData("E03000", "CONTIMATIC", True)>
    <InlineData("", "CONTIMATIC", False)>
    Public Sub RegistroPertenceNFP_RegistrosDaNFPSempreOsDemaisComSistemaFiscal(ByVal Linha As String, ByVal Sistema As String, ByVal Esperado As Boolean)
        Assert.Equal(Esperado, TORROREXMonitorFuncoes.RegistroPertenceNFP(Linha, Sistema))
    End Sub

    ' ---- XML ----

    <Fact>
    Public Sub MontaXMLValidacaoResponsabilidade_DaUmXMLValidoComOsTextos()
        Dim XML As String = TORROREXMonitorFuncoes.MontaXMLValidacaoResponsabilidade("ATENÇÃO! <Responsabilidade> & login", "12345678901", "Resposta ""ok""")
        Dim Doc As New XmlDocument
        Doc.LoadXml(XML)
        Assert.Equal("ATENÇÃO! <Responsabilidade> & login", Doc.SelectSingleNode("//xMotivo").InnerText)
        Assert.Equal("12345678901", Doc.SelectSingleNode("//usuario").InnerText)
        Assert.Equal("Resposta ""ok""", Doc.SelectSingleNode("//mensagemResposta").InnerText)
    End Sub

End Class

''' <summary>The filter of the inbox files, read from RFD.INI of the program's folder.</summary>
<Collection("INIs da pasta do programa")>
Public Class TORROREXMonitorFuncoesFiltroArquivosTests

    <Fact>
    Public Sub ArquivoPassouNoFiltro_UsaOPadraoDoRFDINI()
        Using Ini As New INIDaPastaDoPrograma("RFD.INI")
            File.WriteAllText(Ini.Caminho, "[RFDMONITORSERVICES]" & vbCrLf & "searchPatterPadrao=MF*.TXT; *.ECF" & vbCrLf)
            Assert.True(TORROREXMonitorFuncoes.ArquivoPassouNoFiltro("MF123456_20240131_101010.txt"))
            Assert.True(TORROREXMonitorFuncoes.ArquivoPassouNoFiltro("loja.ecf"))
            Assert.False(TORROREXMonitorFuncoes.ArquivoPassouNoFiltro("nota.xml"))
        End Using
    End Sub

    <Fact>
    Public Sub ArquivoPassouNoFiltro_SemPadraoConfiguradoTodosPassam()
        Using Ini As New INIDaPastaDoPrograma("RFD.INI")
            If File.Exists(Ini.Caminho) Then File.Delete(Ini.Caminho)
            Assert.True(TORROREXMonitorFuncoes.ArquivoPassouNoFiltro("SEMEXTENSAO"))
        End Using
    End Sub

End Class
