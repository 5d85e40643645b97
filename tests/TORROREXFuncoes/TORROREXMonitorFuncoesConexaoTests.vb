''' <summary>
''' Connection strings, servers, users, permissions and the database helpers of
''' TORROREXMonitorFuncoes, as far as they run without a database: the strings the callers open,
''' the SQL pieces the screens append, and the paths taken before or instead of the connection.
''' </summary>
Public Class TORROREXMonitorFuncoesConexaoTests

    Friend Shared Function Parte(ByVal ConnectionString As String, ByVal Chave As String) As String
        Dim B As New System.Data.Common.DbConnectionStringBuilder() With {.ConnectionString = ConnectionString}
        Return If(B.ContainsKey(Chave), CStr(B(Chave)), Nothing)
    End Function

    ' ---- connection strings ----

    <Fact>
    Public Sub GenericoNoProvedor_DaAStringSQLOLEDBDoServidorEBase()
        Dim S As String = TORROREXMonitorFuncoes.RetornaProviderDatabaseGenericoNoProvedor("sql.teste.example,21433", "[Loja 01]", "RFDJob")
        Assert.Equal("SQLOLEDB.1", Parte(S, "Provider"))
        Assert.Equal("sql.teste.example,21433", Parte(S, "Data Source"))
        Assert.Equal("Loja 01", Parte(S, "Initial Catalog"))
        Assert.Equal("taldato", Parte(S, "User ID"))
        Assert.Equal("us_english", Parte(S, "LANGUAGE"))
        Assert.Equal("RFDJob", Parte(S, "Application Name"))
    End Sub

    <Fact>
    Public Sub GenericoNoProvedor_SemUsuarioNaoPoeApplicationNameESemServidorDaVazio()
        Assert.Null(Parte(TORROREXMonitorFuncoes.RetornaProviderDatabaseGenericoNoProvedor("srv", "RFDCAT", ""), "Application Name"))
        Assert.Equal("", TORROREXMonitorFuncoes.RetornaProviderDatabaseGenericoNoProvedor("", "RFDCAT", "x"))
    End Sub

    <Fact>
    Public Sub MYGASGER_BaseCentralDoServidorDadoEHomologacaoNoNomeDaAplicacao()
        Dim S As String = TORROREXMonitorFuncoes.RetornaProviderDatabaseMYGASGER("sql.homol2.example", "Robo ValdaNo", "S")
        Assert.Equal("sql.homol2.example", Parte(S, "Data Source"))
        Assert.Equal("MYGASGER", Parte(S, "Initial Catalog"))
        Assert.Equal("Robo ValdaNo (HOMOLOGACAO)", Parte(S, "Application Name"))
        Assert.Equal("MelraVio", Parte(TORROREXMonitorFuncoes.RetornaProviderDatabaseMYGASGER("srv", "MelraVio", "N"), "Application Name"))
    End Sub

    <Fact>
    Public Sub Centralizador_BaseDoCentralizadorNoSeuServidorComAPorta()
        Dim S As String = TORROREXMonitorFuncoes.RetornaProviderDatabaseCentralizador("0042", "P", "sql.amarelo.example", "21433", "usuario", "", "")
        Assert.Equal("sql.amarelo.example,21433", Parte(S, "Data Source"))
        Assert.Equal("0042", Parte(S, "Initial Catalog"))
    End Sub

    <Theory>
    <InlineData("hist.example", "2015", "hist.example")>
    <InlineData("hist.example", "2010", "srv,1433")>
    <InlineData("", "2015", "srv,1433")>
    Public Sub Centralizador_ServidorHistoricoSoParaExercicioDe2011EmDiante(ByVal Historico As String, ByVal Exercicio As String, ByVal Servidor As String)
        Dim S As String = TORROREXMonitorFuncoes.RetornaProviderDatabaseCentralizador("0042", "", "srv", "1433", "", Historico, Exercicio)
        Assert.Equal(Servidor, Parte(S, "Data Source"))
    End Sub

    <Fact>
    Public Sub Centralizador_SemServidorDaVazioParaOAvisoDeInstalacaoNaoConfigurada()
        Assert.Equal("", TORROREXMonitorFuncoes.RetornaProviderDatabaseCentralizador("0042", "P", "  ", "", "", "", ""))
    End Sub

    ' ---- server instances ----

    <Theory>
    <InlineData("sql.amarelo.servidores.example,21433", "AMARELO")>
    <InlineData("Provider=SQLOLEDB.1;Data Source=SQL.PRETO.servidores.example,21433;Initial Catalog=AZUL", "PRETO")>
    <InlineData("srvlocal\sqlexpress,1433", "srvlocal\sqlexpress")>
    Public Sub RetornaNomeInstancia_DaACorDoServidorOuONomeSemPorta(ByVal Entrada As String, ByVal Esperado As String)
        Assert.Equal(Esperado, TORROREXMonitorFuncoes.RetornaNomeInstanciaServidorLocalRemoto(Entrada))
    End Sub

    ' ---- rules without a database ----

    <Theory>
    <InlineData("S", "N", "N", "SPED01", True)>
    <InlineData("N", "S", "N", "SPED01", True)>
    <InlineData("S", "S", "S", "SPED01", False)>
    <InlineData("S", "N", "N", "", False)>
    <InlineData("N", "N", "N", "SPED01", False)>
    Public Sub UsarBaseFisicaSPED_ProducaoOuIntegradaForaDoTurboSPEDComBase(ByVal PRD As String, ByVal INTE As String, ByVal TSPED As String, ByVal Base As String, ByVal Esperado As Boolean)
        Assert.Equal(Esperado, TORROREXMonitorFuncoes.UsarBaseFisicaSPED(PRD, INTE, TSPED, Base))
    End Sub

    <Fact>
    Public Sub AdicionarClausulaPermissaoCapitulo_LimitaAColunaAosCapitulosDoUsuario()
        Dim Clausula As String = TORROREXMonitorFuncoes.AdicionarClausulaPermissaoCapituloUsuario("O'Neil", "left(pe.NCM,4)")
        Assert.StartsWith(" AND (", Clausula)
        Assert.Contains("left(pe.NCM,4) IN (select uc.Capitulo from EFDUsuarioCapitulo", Clausula)
        Assert.Contains("uc.Usuario = 'O''Neil'", Clausula)
    End Sub

    <Theory>
    <InlineData("")>
    <InlineData("usradmin")>
    Public Sub AdicionarClausulaPermissaoCapitulo_AdministradorELoginVazioVeemTudo(ByVal Usuario As String)
        Assert.Equal("", TORROREXMonitorFuncoes.AdicionarClausulaPermissaoCapituloUsuario(Usuario, "c.capitulo"))
    End Sub

    <Fact>
    Public Sub ExcluiCaixasElsaria_CondicoesSobreAsCaixasDoAliasE()
        Dim SoExclusao As String = TORROREXMonitorFuncoes.ExcluiCaixasElsariaResponsavelRevisao("12345678901", True, False)
        Assert.StartsWith(" and (isnull(e.GrupoEconomico,'') <> 'ELSARIA' or exists", SoExclusao)
        Assert.Contains("r.CaixaEntrada = e.Identificacao and r.Usuario = '12345678901'", SoExclusao)
        Dim Exclusivo As String = TORROREXMonitorFuncoes.ExcluiCaixasElsariaResponsavelRevisao("12345678901", False, True)
        Assert.StartsWith(" and exists (select 1 from TORROREXCaixaEntradaResponsavelRevisao", Exclusivo)
        Assert.Equal("", TORROREXMonitorFuncoes.ExcluiCaixasElsariaResponsavelRevisao("USRADMIN", True, True))
        Assert.Equal("", TORROREXMonitorFuncoes.ExcluiCaixasElsariaResponsavelRevisao("12345678901", False, False))
    End Sub

    ' ---- input refused before the connection ----

    <Fact>
    Public Sub EnviaSQLECF_DataDoMovimentoInvalidaRecusaAntesDoBanco()
        Dim Processado As Boolean = True
        Dim Erro As Exception = Assert.Throws(Of Exception)(
            Sub() TORROREXMonitorFuncoes.EnviaSQLECF("", "arq.txt", "0042", "11222333000181", "ECF", "BE0001", "99/99/9999", "", "", "", "", False,
                                                     "inexistente.txt", Processado, "", "", "", "", "", "", "N"))
        Assert.Contains("Data Inicial do Movimento Inválida", Erro.Message)
        Assert.False(Processado)
    End Sub

    <Fact>
    Public Sub ArquivoECFJaOKnaBase_DataInvalidaNaoConsultaENaoEstaNaBase()
        Assert.False(TORROREXMonitorFuncoes.ArquivoECFJaOKnaBase("", "11222333000181", "arq.txt", "BE0001", "", ""))
    End Sub

    <Fact>
    Public Sub AtualizaValdaNoMonitor_BaseQueNaoRespondeFicaNoLogDeOperacaoENaoParaQuemChama()
        TORROREXMonitorFuncoes.AtualizaValdaNoMonitor("Provider=SQLOLEDB;Data Source=sql.teste.invalid;Initial Catalog=MYGASGER", "APP77", "STOP", "Atingiu LoopSemFim")
        Dim Log As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "LogOperacao", "LogOperacao_" & Format(Now, "yyyyMMdd") & ".txt")
        Assert.Contains("ValdaNoMonitor - Erro ao Atualizar o Status STOP do IDServidorAPP APP77", File.ReadAllText(Log))
    End Sub

End Class

''' <summary>The users and servers the installation names in its INI files.</summary>
<Collection("INIs da pasta do programa")>
Public Class TORROREXMonitorFuncoesConexaoINITests

    <Fact>
    Public Sub UsuarioHomologacaoInterna_LoginListadoNoRFDINI()
        Using Ini As New INIDaPastaDoPrograma("RFD.INI")
            File.WriteAllText(Ini.Caminho, "[RFDMONITORSERVICES]" & vbCrLf & "UsuariosHomologacaoInterna=11111111111, 22222222222" & vbCrLf)
            Assert.True(TORROREXMonitorFuncoes.UsuarioHomologacaoInterna("22222222222"))
            Assert.False(TORROREXMonitorFuncoes.UsuarioHomologacaoInterna("2222222222"))
            Assert.False(TORROREXMonitorFuncoes.UsuarioHomologacaoInterna(""))
        End Using
    End Sub

    <Fact>
    Public Sub UsuarioInternoAutorizado_AdministradorOuUsuarioDeHomologacao()
        Using Ini As New INIDaPastaDoPrograma("RFD.INI")
            File.WriteAllText(Ini.Caminho, "[RFDMONITORSERVICES]" & vbCrLf & "UsuariosHomologacaoInterna=11111111111" & vbCrLf)
            Assert.True(TORROREXMonitorFuncoes.UsuarioInternoAutorizado("USRADMIN", "N"))
            Assert.True(TORROREXMonitorFuncoes.UsuarioInternoAutorizado("33333333333", "S"))
            Assert.True(TORROREXMonitorFuncoes.UsuarioInternoAutorizado("11111111111", "N"))
            Assert.False(TORROREXMonitorFuncoes.UsuarioInternoAutorizado("33333333333", "6"))
        End Using
    End Sub

    <Fact>
    Public Sub MYGASGEREcat_SemServidorUsamOServidorDoRFDINI()
        Using Ini As New INIDaPastaDoPrograma("RFD.INI")
            File.WriteAllText(Ini.Caminho, "[RFDMONITORSERVICES]" & vbCrLf & "ServidorTelveza=sql.ini.example" & vbCrLf)
            Dim Central As String = TORROREXMonitorFuncoes.RetornaProviderDatabaseMYGASGER("", "", "N")
            Assert.Equal("sql.ini.example", TORROREXMonitorFuncoesConexaoTests.Parte(Central, "Data Source"))
            Dim Cat As String = TORROREXMonitorFuncoes.RetornaProviderDatabaseCAT("", "usuario")
            Assert.Equal("sql.ini.example", TORROREXMonitorFuncoesConexaoTests.Parte(Cat, "Data Source"))
            Assert.Equal("RFDCAT", TORROREXMonitorFuncoesConexaoTests.Parte(Cat, "Initial Catalog"))
        End Using
    End Sub

End Class
