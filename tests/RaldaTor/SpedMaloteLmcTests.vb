''' <summary>
''' The jobs of 003's SPED automation, LMC and CAT 42 screens that run without a database: the tax
''' simulator's calculation, the balance of an LMC item over its tanks, the EFD layout the CAT 42
''' ECF import reads, and the fiscal-book column of an ICMS situation.
''' </summary>
Public Class SpedMaloteLmcTests

    Private Shared ReadOnly PtBR As New Globalization.CultureInfo("pt-BR")

    ''' <summary>
    ''' The simulator and the tanks screen hold an OleDbConnection field, whose constructor throws
    ''' under Mono; this runs Form's constructor and the screen's own InitializeComponent alone, so
    ''' the screen's controls and its Handles are what the program has.
    ''' </summary>
    Private Shared Function TelaSemConexao(Of T As Form)() As T
        Dim Tela As T = CType(Runtime.Serialization.FormatterServices.GetUninitializedObject(GetType(T)), T)
        GetType(Form).GetConstructor(Type.EmptyTypes).Invoke(Tela, Nothing)
        GetType(T).GetMethod("InitializeComponent", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Tela, Nothing)
        Return Tela
    End Function

    Private Shared Function Campo(ByVal Tela As Form, ByVal Nome As String) As Control
        Return Tela.Controls.Find(Nome, True)(0)
    End Function

    Private Shared Function Moeda(ByVal Texto As String) As Decimal
        Return Decimal.Parse(Texto, Globalization.NumberStyles.Currency, PtBR)
    End Function

    Private Shared Sub ComCulturaBR(ByVal Acao As Action)
        Dim Anterior As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = PtBR
        Try
            Acao()
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = Anterior
        End Try
    End Sub

    Private Shared Function Simular(ByVal AliquotaST As String) As RaldaTor.RaldaTorSimuladorTributario
        Dim Tela As RaldaTor.RaldaTorSimuladorTributario = TelaSemConexao(Of RaldaTor.RaldaTorSimuladorTributario)()
        Campo(Tela, "txtValorProdutos").Text = "1000"
        Campo(Tela, "txtAliquotaICMS").Text = "18"
        Campo(Tela, "txtAliquotaFCP").Text = "2"
        Campo(Tela, "txtAliquotaIPI").Text = "10"
        Campo(Tela, "txtMVAIVA").Text = "40"
        Campo(Tela, "txtAliquotaICMSST").Text = AliquotaST
        Campo(Tela, "txtAliquotaFCPST").Text = "2"
        ' btnCalcular sits on a tab that is not on show, where PerformClick does nothing; the
        ' click is raised on the button itself.
        GetType(Button).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Campo(Tela, "btnCalcular"), New Object() {EventArgs.Empty})
        Return Tela
    End Function

    <Fact>
    Public Sub SimuladorTributario_CalculaICMSProprioIPIESubstituicao()
        ComCulturaBR(Sub()
                         Dim Tela As RaldaTor.RaldaTorSimuladorTributario = Simular("18")
                         Assert.Equal(180D, Moeda(Campo(Tela, "txtValorICMS").Text))
                         Assert.Equal(100D, Moeda(Campo(Tela, "txtValorIPI").Text))
                         Assert.Equal(1540D, Moeda(Campo(Tela, "txtBaseICMSST").Text))
                         Assert.Equal(30.8D, Moeda(Campo(Tela, "txtSTFCP").Text))
                         Assert.Equal(77.2D, Moeda(Campo(Tela, "txtValorICMSST").Text))
                         Assert.Equal(1177.2D, Moeda(Campo(Tela, "txtTotalNF").Text))
                         Tela.Dispose()
                     End Sub)
    End Sub

    <Fact>
    Public Sub SimuladorTributario_SemAliquotaSTNaoHaICMSST()
        ComCulturaBR(Sub()
                         Dim Tela As RaldaTor.RaldaTorSimuladorTributario = Simular("0")
                         Assert.Equal(0D, Moeda(Campo(Tela, "txtValorICMSST").Text))
                         Assert.Equal(1100D, Moeda(Campo(Tela, "txtValorTotalOperacao").Text))
                         Tela.Dispose()
                     End Sub)
    End Sub

    <Fact>
    Public Sub LMCTanques_SaldoEhOTotalDoItemMenosOsTanques()
        ComCulturaBR(Sub()
                         Dim Tela As RaldaTor.frmTORROREXMonitorLMC171_2 = TelaSemConexao(Of RaldaTor.frmTORROREXMonitorLMC171_2)()
                         Tela.QtdeTotalItem = "10000"
                         Dim Grade As DataGridView = CType(Campo(Tela, "DataGridView1"), DataGridView)
                         Grade.AllowUserToAddRows = False
                         Grade.Columns.Add("Qtde", "Qtde")
                         Grade.Rows.Add("6000,000")
                         Grade.Rows.Add("3500,000")
                         GetType(RaldaTor.frmTORROREXMonitorLMC171_2).GetMethod("TotalizaGrid", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Tela, Nothing)
                         Assert.Equal("9500,000", Campo(Tela, "txtJaAlocado").Text)
                         Assert.Equal("500,000", Campo(Tela, "txtSaldo").Text)
                         Tela.Dispose()
                     End Sub)
    End Sub

    <Fact>
    Public Sub CAT42ECF_LeOsItensDosCuponsDoArquivoEFD()
        Dim Linhas() As String = {
            "|0000|017|0|01012024|31012024|POSTO EXEMPLO|12345678000195||SP|123456789012|3550308|||A|1|",
            "|0200|GAS01|GASOLINA COMUM|||L|00|27101259||||",
            "|C400|2D|ECF-IF|BE0512345678|001|",
            "|C405|15012024|10|25|1234|100000|500,00|",
            "|C460|2D|00|000777|15012024|150,00|0|0|98765432100|CLIENTE|",
            "|C470|GAS01|25,000|5,000|L|120,00|060|5656|0|0|0|",
            "|C470|GAS02|10|0|L|30,00|060|5656|0|0|0|",
            "|C490|060|5656|0|150,00|0|0||"}
        Dim Crawler As New RaldaTor.frmCAT42IxsaLorECF.CrawlerFile(IO.Path.GetTempFileName)
        Dim Itens As List(Of String()) = Crawler.LerItensPVA(Linhas)

        Assert.Equal(2, Itens.Count)
        Dim Item As String() = Itens(0)
        Assert.Equal("202401", Item(1))
        Assert.Equal("12345678000195", Item(2))
        Assert.Equal("98765432100", Item(4))
        Assert.Equal("15012024", Item(5))
        Assert.Equal("BE0512345678", Item(6))
        Assert.Equal("2D", Item(7))
        Assert.Equal("000777", Item(8))
        Assert.Equal("1", Item(11))
        Assert.Equal("GAS01", Item(12))
        Assert.Equal("20", Item(13))
        Assert.Equal("6", Item(14))
        Assert.Equal("120", Item(16))
        Assert.Equal("5656", Item(17))
        Assert.Equal("060", Item(18))
        Assert.Equal("27101259", Item(20))
        Assert.Equal("2", Itens(1)(11))
        Assert.Equal("", Itens(1)(20))
    End Sub

    <Fact>
    Public Sub TotalControl_ColunaDoLivroPelaSituacaoDoICMS()
        Dim TC As New RaldaTor.TotalControl
        Assert.Equal("1", TC.PegaModalidadeBaseICMS("00"))
        Assert.Equal("1", TC.PegaModalidadeBaseICMS("101"))
        Assert.Equal("2", TC.PegaModalidadeBaseICMS("40"))
        Assert.Equal("3", TC.PegaModalidadeBaseICMS("60"))
    End Sub

    <Fact>
    Public Sub SimuladorTributario_STBrutaAbaixoDoICMSProprioNaoFicaNegativa()
        ComCulturaBR(Sub()
                         Dim Tela As RaldaTor.RaldaTorSimuladorTributario = Simular("7")
                         Assert.Equal(0D, Moeda(Campo(Tela, "txtValorICMSST").Text))
                         Assert.Equal(1100D, Moeda(Campo(Tela, "txtValorTotalOperacao").Text))
                         Tela.Dispose()
                     End Sub)
    End Sub

    <Fact>
    Public Sub SimuladorTributario_ValorNaoNumericoDaAvisoEmVezDeFalhar()
        ComCulturaBR(Sub()
                         Dim Tela As RaldaTor.RaldaTorSimuladorTributario = TelaSemConexao(Of RaldaTor.RaldaTorSimuladorTributario)()
                         Campo(Tela, "txtValorProdutos").Text = "mil"
                         Using Respostas As New RespostasMensagens(DialogResult.OK)
                             GetType(Button).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Campo(Tela, "btnCalcular"), New Object() {EventArgs.Empty})
                             Assert.Equal("Favor Digitar Apenas Valores Numéricos.", Assert.Single(Respostas.Mensagens))
                         End Using
                         Tela.Dispose()
                     End Sub)
    End Sub

    <Fact>
    Public Sub MaloteEntregas_UnicoDocumentoDoMesMostraDetalheEFechar()
        Using Tela As New RaldaTor.frmTORROREXMaloteEntregas
            Dim Grade As DataGridView = CType(Campo(Tela, "DataGridView1"), DataGridView)
            For Each Coluna As String In {"TipoDoc", "Descricao", "Situacao", "StatusComplemento", "Ocorrencias"}
                Grade.Columns.Add(Coluna, Coluna)
            Next
            Grade.Rows.Add("EFDC", "EFD Contribuições", "Aberto", "Entregue", "Sem ocorrências")
            GetType(RaldaTor.frmTORROREXMaloteEntregas).GetMethod("DataGridView1_RowEnter", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Tela, New Object() {Grade, New DataGridViewCellEventArgs(0, 0)})
            Assert.Equal("Sem ocorrências", Campo(Tela, "txtOcorrencias").Text)
            Dim Barra As ToolStrip = CType(Campo(Tela, "ts"), ToolStrip)
            Assert.True(Barra.Items("btnFechar").Available)
            Assert.False(Barra.Items("btnReabrir").Available)
        End Using
    End Sub

End Class
