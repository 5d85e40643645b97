''' <summary>The assessment of block E (ApuracaoICMS): the E110/E210/E310/E520 balances and where the adjustments go.</summary>
Public Class IcmsIpiApuracaoTests

    Private Shared Function Novo() As TorreNo.ApuracaoICMS
        Return New TorreNo.ApuracaoICMS("", "", "", "12345678000190")
    End Function

    Private Shared Function D(ByVal Texto As String) As Decimal
        Return CDec(TORROREXFuncoes.TORROREXMonitorFuncoes.MyVal(Texto))
    End Function

    Private Shared Function Ajustes(ByVal ParamArray Linhas()() As Object) As DataTable
        Dim Tabela As New DataTable
        Tabela.Columns.Add("COD_AJ_APUR")
        Tabela.Columns.Add("VL_AJ_APUR")
        For Each Linha In Linhas
            Tabela.Rows.Add(Linha)
        Next
        Return Tabela
    End Function

    <Fact>
    Public Sub E110_AjustesDaApuracaoEntramNosCamposESaldoDevedorDescontaDeducoes()
        Dim Apur = Novo()
        Apur.VL_TOT_DEBITOS = "1.000,00"
        Apur.VL_TOT_CREDITOS = "400,00"
        Apur.VL_SLD_CREDOR_ANT = "100,00"
        Apur.SomaAjustes(Ajustes(New Object() {"SP000207", "50,00"}, New Object() {"SP020720", "30,00"}, New Object() {"SP040710", "20,00"},
                                 New Object() {"SP090001", "999,00"}), "COD_AJ_APUR", "VL_AJ_APUR", False)
        Apur.ApurarE110()
        Assert.Equal(50D, D(Apur.VL_TOT_AJ_DEBITOS))
        Assert.Equal(30D, D(Apur.VL_TOT_AJ_CREDITOS))
        Assert.Equal(20D, D(Apur.VL_TOT_DED))
        ' (1000 + 50) - (400 + 30 + 100) = 520; less 20 of deductions.
        Assert.Equal(520D, D(Apur.VL_SLD_APURADO))
        Assert.Equal(500D, D(Apur.VL_ICMS_RECOLHER))
        Assert.Equal(0D, D(Apur.VL_SLD_CREDOR_TRANSPORTAR))
    End Sub

    <Fact>
    Public Sub E110_CreditosMaioresGeramSaldoCredorATransportarENadaARecolher()
        Dim Apur = Novo()
        Apur.VL_TOT_DEBITOS = "300,00"
        Apur.VL_TOT_CREDITOS = "250,00"
        Apur.VL_ESTORNOS_DEB = "80,00"
        Apur.VL_TOT_DED = "10,00"
        Apur.ApurarE110()
        Assert.Equal(0D, D(Apur.VL_SLD_APURADO))
        Assert.Equal(0D, D(Apur.VL_ICMS_RECOLHER))
        Assert.Equal(30D, D(Apur.VL_SLD_CREDOR_TRANSPORTAR))
    End Sub

    <Fact>
    Public Sub E210_AjustesSTDaApuracaoEDoDocumentoERecolhimento()
        Dim Apur = Novo()
        Apur.VL_RETENCAO_ST = "500,00"
        Apur.VL_DEVOLV_ST = "60,00"
        Apur.SomaAjustes(Ajustes(New Object() {"SP110001", "40,00"}, New Object() {"SP130001", "25,00"}, New Object() {"SP140001", "15,00"}),
                         "COD_AJ_APUR", "VL_AJ_APUR", False)
        Dim Doc As New DataTable
        Doc.Columns.Add("COD_AJ")
        Doc.Columns.Add("VL_ICMS")
        Doc.Rows.Add("SP510001", "5,00")
        Doc.Rows.Add("SP910001", "70,00")
        Apur.SomaAjustes(Doc, "COD_AJ", "VL_ICMS", True)
        Apur.ApurarE210()
        Assert.Equal(40D, D(Apur.VL_AJ_DEBITOS_ST))
        Assert.Equal(25D, D(Apur.VL_AJ_CREDITOS_ST))
        Assert.Equal(5D, D(Apur.VL_OUT_DEB_ST))
        ' (500 + 5 + 40) - (60 + 25) = 460; less 15 of deductions.
        Assert.Equal(460D, D(Apur.VL_SLD_DEV_ANT_ST))
        Assert.Equal(445D, D(Apur.VL_ICMS_RECOL_ST))
        Assert.Equal(0D, D(Apur.VL_SLD_CRED_ST_TRANSPORTAR))
    End Sub

    <Fact>
    Public Sub E310_DifalEFcpApuramSeparados()
        Dim Apur = Novo()
        Apur.VL_TOT_DEBITOS_DIFAL = "200,00"
        Apur.VL_SLD_CRED_ANT_DIFAL = "50,00"
        Apur.VL_TOT_DEB_FCP = "10,00"
        Apur.VL_TOT_CRED_FCP = "25,00"
        Apur.SomaAjustes(Ajustes(New Object() {"MG240001", "30,00"}), "COD_AJ_APUR", "VL_AJ_APUR", False)
        Apur.ApurarE310()
        Assert.Equal(150D, D(Apur.VL_SLD_DEV_ANT_DIFAL))
        Assert.Equal(120D, D(Apur.VL_RECOL_DIFAL))
        Assert.Equal(0D, D(Apur.VL_SLD_DEV_ANT_FCP))
        Assert.Equal(15D, D(Apur.VL_SLD_CRED_TRANSPORTAR_FCP))
    End Sub

    <Fact>
    Public Sub E520_SaldoDevedorOuCredorDoIPI()
        Dim Apur = Novo()
        Apur.VL_DEB_IPI = "700,00"
        Apur.VL_OD_IPI = "20,00"
        Apur.VL_CRED_IPI = "500,00"
        Apur.VL_SD_ANT_IPI = "100,00"
        Apur.ApurarE520()
        Assert.Equal(120D, D(Apur.VL_SD_IPI))
        Assert.Equal(0D, D(Apur.VL_SC_IPI))
        Apur.VL_OC_IPI = "200,00"
        Apur.ApurarE520()
        Assert.Equal(0D, D(Apur.VL_SD_IPI))
        Assert.Equal(80D, D(Apur.VL_SC_IPI))
    End Sub

    <Fact>
    Public Sub CodigosDeAjusteInformativosOuCurtosNaoEntramNaApuracao()
        Assert.Equal("", TorreNo.ApuracaoICMS.CampoDoAjusteApuracao("SP09"))
        Assert.Equal("", TorreNo.ApuracaoICMS.CampoDoAjusteApuracao("SP"))
        Assert.Equal("DEB_ESP", TorreNo.ApuracaoICMS.CampoDoAjusteApuracao("RJ050001"))
        Assert.Equal("", TorreNo.ApuracaoICMS.CampoDoAjusteDocumento("SP90090104"))
        Assert.Equal("VL_AJ_CREDITOS", TorreNo.ApuracaoICMS.CampoDoAjusteDocumento("SP10090001"))
        Assert.Equal("VL_AJ_DEBITOS", TorreNo.ApuracaoICMS.CampoDoAjusteDocumento("SP40090001"))
    End Sub

    <Fact>
    Public Sub E111SemCodigoOuSemValorSaoListados()
        Dim Dados As New DataTable
        Dados.Columns.Add("COD_AJ_APUR")
        Dados.Columns.Add("OrigemTela")
        Dados.Columns.Add("VL_AJ_APUR")
        Dados.Rows.Add("SP000207", "1", "10,00")
        Assert.Equal("", TorreNo.ApuracaoICMS.RegistrosE111Invalidos(Dados))
        Dados.Rows.Add("SP020720", "2", "0,00")
        Dados.Rows.Add("", "3", "5,00")
        Dim Lista = TorreNo.ApuracaoICMS.RegistrosE111Invalidos(Dados)
        Assert.Contains("SP020720 | 2", Lista)
        Assert.Contains(" | 3 | ", Lista)
        Assert.DoesNotContain("SP000207", Lista)
    End Sub

    <Fact>
    Public Sub ObrigacoesDaGradeNumeramAsLinhasELeemOVencimentoDaTela()
        Using Grade As New System.Windows.Forms.DataGridView
            For Each Coluna In {"Obrigacao", "Valor", "Vencimento", "CodigoReceita"}
                Grade.Columns.Add(Coluna, Coluna)
            Next
            Grade.Rows.Add("000", "1.234,56", "2024/02/20", "046-2")
            Grade.Rows.Add("", "5,00", "2024/02/20", "")
            Grade.Rows.Add("090", "10,00", "20/02/2024", "063-2")
            Dim Lista = TorreNo.ApuracaoICMS.ObrigacoesDaGrade(Grade)
            Assert.Equal(2, Lista.Count)
            Assert.Equal(1, Lista(0)(0))
            Assert.Equal(1234.56D, Lista(0)(2))
            Assert.Equal(New Date(2024, 2, 20), Lista(0)(3))
            Assert.Equal(2, Lista(1)(0))
            Assert.Equal("090", Lista(1)(1))
            Assert.Equal(New Date(2024, 2, 20), Lista(1)(3))
        End Using
    End Sub

    <Fact>
    Public Sub GradeDeTotaisGanhaLinhaTotal()
        Dim Tabela As New DataTable
        Tabela.Columns.Add("CFOP", GetType(String))
        Tabela.Columns.Add("VL_ICMS", GetType(Decimal))
        Tabela.Rows.Add("5102", 18D)
        Tabela.Rows.Add("6102", 12D)
        TorreNo.ApuracaoICMS.AcrescentaTotal(Tabela)
        Assert.Equal("TOTAL", Tabela.Rows(2)("CFOP"))
        Assert.Equal(30D, Tabela.Rows(2)("VL_ICMS"))
    End Sub

    <Fact>
    Public Sub CentralizaValores_AplicarEmCompetenciaFechadaNaoRegravaAjustes()
        ' A closed month (or the historical server) forbids the operations: Aplicar neither deletes
        ' nor rewrites the E111 transfer adjustments nor recalculates, so it never reaches the
        ' connection, which Mono cannot create. Without a session base the month reads as open
        ' when the screen is made; the test then closes it.
        Dim Anterior As String = TorreNo.Diversos.ConnectionStringDB
        TorreNo.Diversos.ConnectionStringDB = ""
        Try
            Using Tela As New TorreNo.TORROREXCentralizaValores
                Dim Tipo As Type = GetType(TorreNo.TORROREXCentralizaValores)
                Tipo.GetField("OperacaoProibida", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).SetValue(Tela, True)
                Dim Aplicar = Tipo.GetMethod("btnAplicar_Click", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
                Assert.Null(Record.Exception(Sub() Aplicar.Invoke(Tela, {Nothing, EventArgs.Empty})))
            End Using
        Finally
            TorreNo.Diversos.ConnectionStringDB = Anterior
        End Try
    End Sub

End Class
