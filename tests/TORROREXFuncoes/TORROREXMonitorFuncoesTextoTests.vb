''' <summary>
''' Text and numbers of TORROREXMonitorFuncoes: the SQL literals the given SQL expects, the
''' numbers read in the Brazilian and in the SQL format, the text helpers and the code tables
''' of the SPED combos.
''' </summary>
Public Class TORROREXMonitorFuncoesTextoTests

    ' ---- aspas ----

    <Theory>
    <InlineData("D'Avila", "'D''Avila'")>
    Public Sub Aspas_FazOLiteralSQLDobrandoAsAspasSimples(ByVal Valor As String, ByVal Esperado As String)
        Assert.Equal(Esperado, TORROREXMonitorFuncoes.aspas(Valor))
    End Sub

    <Fact>
    Public Sub Aspas_NuloDaLiteralVazio()
        Assert.Equal("''", TORROREXMonitorFuncoes.aspas(DBNull.Value))
        Assert.Equal("''", TORROREXMonitorFuncoes.aspas(Nothing))
    End Sub

    ' ---- MyVal: Brazilian text (the grids' Format "###,###,##0.00"), SQL text, numbers ----

    <Theory>
    <InlineData("1.234,56", 1234.56)>
    <InlineData("1234.56", 1234.56)>
    <InlineData("12,5", 12.5)>
    <InlineData("1.234.567", 1234567)>
    <InlineData("1,234.50", 1234.5)>
    Public Sub MyVal_LeNumerosNoFormatoBrasileiroENoSQL(ByVal Texto As String, ByVal Esperado As Double)
        Assert.Equal(Esperado, TORROREXMonitorFuncoes.MyVal(Texto), 6)
    End Sub

    <Fact>
    Public Sub MyVal_TextoVazioOuNaoNumericoENuloDaoZero()
        Assert.Equal(0.0, TORROREXMonitorFuncoes.MyVal(""))
        Assert.Equal(0.0, TORROREXMonitorFuncoes.MyVal("abc"))
        Assert.Equal(0.0, TORROREXMonitorFuncoes.MyVal(DBNull.Value))
    End Sub

    <Fact>
    Public Sub MyVal_NumeroEntraComoEsta()
        Assert.Equal(12.25, TORROREXMonitorFuncoes.MyVal(12.25D))
        Assert.Equal(0.0, TORROREXMonitorFuncoes.MyVal(0))
    End Sub

    ' ---- SQLDecimal ----

    <Theory>
    <InlineData("1.234,56", "1234.56")>
    <InlineData("0,65", "0.65")>
    <InlineData("1234.56", "1234.56")>
    Public Sub SQLDecimal_DaOLiteralComPonto(ByVal Texto As String, ByVal Esperado As String)
        Assert.Equal(Esperado, TORROREXMonitorFuncoes.SQLDecimal(Texto))
    End Sub

    <Fact>
    Public Sub SQLDecimal_NumeroDaOLiteralSemSeparadorDeMilhar()
        Assert.Equal("1234567.5", TORROREXMonitorFuncoes.SQLDecimal(1234567.5D))
    End Sub

    <Fact>
    Public Sub SQLDecimal_VazioDaNULL_ParaOCaseWhenIsNotNullDasApuracoes()
        Assert.Equal("NULL", TORROREXMonitorFuncoes.SQLDecimal(""))
        Assert.Equal("NULL", TORROREXMonitorFuncoes.SQLDecimal(DBNull.Value))
    End Sub

    ' ---- SQLDate ----

    <Fact>
    Public Sub SQLDate_SQLServerSemTipoDaLiteralISO()
        Assert.Equal("'20240131'", TORROREXMonitorFuncoes.SQLDate("31/01/2024", "S", ""))
    End Sub

    <Fact>
    Public Sub SQLDate_ComTipoConverteParaOTipoPedido()
        Assert.Equal("CONVERT(SMALLDATETIME, '20240131')", TORROREXMonitorFuncoes.SQLDate("31/01/2024", "S", "smalldatetime"))
        Assert.Equal("CONVERT(DATE, '20240131')", TORROREXMonitorFuncoes.SQLDate("31/01/2024", "S", "" + "DATE"))
    End Sub

    <Fact>
    Public Sub SQLDate_DataComHoraLevaAHora()
        Assert.Equal("CONVERT(DATETIME, '2024-01-31T10:20:30')", TORROREXMonitorFuncoes.SQLDate(New Date(2024, 1, 31, 10, 20, 30), "S", "datetime"))
    End Sub

    <Fact>
    Public Sub SQLDate_SemTipoNemBaseEhSQLServer()
        Assert.Equal("'20240131'", TORROREXMonitorFuncoes.SQLDate("31/01/2024"))
    End Sub

    <Fact>
    Public Sub SQLDate_BaseQueNaoEhSQLServerDaOFormatoAccess()
        Assert.Equal("#01/31/2024#", TORROREXMonitorFuncoes.SQLDate("31/01/2024", "N", "date"))
    End Sub

    <Fact>
    Public Sub SQLDate_DataVaziaOuInvalidaDaNULL()
        Assert.Equal("NULL", TORROREXMonitorFuncoes.SQLDate("", "S", ""))
        Assert.Equal("NULL", TORROREXMonitorFuncoes.SQLDate("32/13/2024", "S", "date"))
    End Sub

    ' ---- text helpers ----

    <Theory>
    <InlineData("000000000000001234", 14, "00000000001234")>
    <InlineData("7", 4, "7")>
    Public Sub MyRight_DaOsUltimosCaracteres(ByVal Texto As String, ByVal Tamanho As Integer, ByVal Esperado As String)
        Assert.Equal(Esperado, TORROREXMonitorFuncoes.MyRight(Texto, Tamanho))
    End Sub

    <Fact>
    Public Sub MyRight_CelulaNulaDaVazio()
        Assert.Equal("", TORROREXMonitorFuncoes.MyRight(DBNull.Value, 2))
    End Sub

    <Theory>
    <InlineData("2024", "02", "29/02/2024")>
    Public Sub Func_Ultimo_Dia_Mes_DaOUltimoDiaComoDdMMyyyy(ByVal Ano As String, ByVal Mes As String, ByVal Esperado As String)
        Assert.Equal(Esperado, TORROREXMonitorFuncoes.Func_Ultimo_Dia_Mes(Ano, Mes))
    End Sub

    <Fact>
    Public Sub ParseCharXML_ComTrocarEscapaOsCaracteresReservados()
        Assert.Equal("A &amp; B &lt;C&gt; &quot;D&quot; &#39;E&#39;", TORROREXMonitorFuncoes.ParseCharXML("A & B <C> ""D"" 'E'", True))
    End Sub

    <Fact>
    Public Sub ParseCharXML_SemTrocarDevolveOTexto()
        Assert.Equal("A & B", TORROREXMonitorFuncoes.ParseCharXML("A & B", False))
    End Sub

    <Fact>
    Public Sub TiraAcento_TiraOsAcentosETrocaOQueNaoEhASCII()
        Assert.Equal("Acao Eee cC", TORROREXMonitorFuncoes.TiraAcento("Ação Éêè çÇ", ""))
        Assert.Equal("Preco ?10", TORROREXMonitorFuncoes.TiraAcento("Preço €10", "?"))
    End Sub

    <Fact>
    Public Sub FormatCriptoInfoCliente_CriptografaELeDeVolta()
        Dim Guardada As String = TORROREXMonitorFuncoes.FormatCriptoInfoCliente("s3nh@ção", True)
        Assert.NotEqual("s3nh@ção", Guardada)
        Assert.Equal("s3nh@ção", TORROREXMonitorFuncoes.FormatCriptoInfoCliente(Guardada, False))
    End Sub

    <Fact>
    Public Sub FormatCriptoInfoCliente_ValorQueNaoFoiCriptografadoAquiDaVazio()
        Assert.Equal("", TORROREXMonitorFuncoes.FormatCriptoInfoCliente("senha-em-claro", False))
        Assert.Equal("", TORROREXMonitorFuncoes.FormatCriptoInfoCliente("", False))
    End Sub

    ' ---- SPED code tables ----

    Private Shared Function Codigos(ByVal Combo As ComboBox, ByVal Tamanho As Integer) As String()
        Return Combo.Items.Cast(Of Object).Select(Function(I) Mid(I.ToString, 1, Tamanho)).ToArray
    End Function

    <Fact>
    Public Sub CriaTabela_435_RegimeRealListaANaoCumulativaComOPrimeiroItemNoCodigo01()
        Dim Combo As New ComboBox
        TORROREXMonitorFuncoes.CriaTabela_435(Combo, False, "R")
        Assert.Equal({"01", "02", "03", "04", "31", "32", "71", "99"}, Codigos(Combo, 2))
        Assert.StartsWith("01-Contribuição não-cumulativa", Combo.Items(0).ToString)
    End Sub

    <Fact>
    Public Sub CriaTabela_435_RegimePresumidoTemACumulativaBasicaNoIndice2()
        Dim Combo As New ComboBox
        TORROREXMonitorFuncoes.CriaTabela_435(Combo, False, "P")
        Assert.Equal("51", Mid(Combo.Items(2).ToString, 1, 2))
        Assert.DoesNotContain("01", Codigos(Combo, 2))
    End Sub

    <Fact>
    Public Sub CriaTabela_435_SemRegimeListaTudoEItemEmBrancoVemPrimeiro()
        Dim Combo As New ComboBox
        Combo.Items.Add("antigo")
        TORROREXMonitorFuncoes.CriaTabela_435(Combo, True, "")
        Assert.Equal(15, Combo.Items.Count)
        Assert.Equal("", Combo.Items(0).ToString)
        Assert.DoesNotContain("antigo", Combo.Items.Cast(Of Object).Select(Function(I) I.ToString))
    End Sub

    <Fact>
    Public Sub CriaTabela_436_TemOsTresGruposDeCredito()
        Dim Combo As New ComboBox
        TORROREXMonitorFuncoes.CriaTabela_436(Combo, False)
        Dim Lidos As String() = Codigos(Combo, 3)
        Assert.Equal(30, Lidos.Length)
        Assert.Equal("101", Lidos(0))
        Assert.Contains("208", Lidos)
        Assert.Equal("399", Lidos(29))
    End Sub

    <Fact>
    Public Sub CriaTabela_437_ColunaDaGradeMostraOTextoEGuardaOCodigo()
        Dim Coluna As New DataGridViewComboBoxColumn
        TORROREXMonitorFuncoes.CriaTabela_437(Nothing, Coluna, Nothing, False, "")
        Assert.Equal("getText", Coluna.DisplayMember)
        Assert.Equal("getValue", Coluna.ValueMember)
        Dim Itens = DirectCast(Coluna.DataSource, List(Of ComboItem.ItemTextValue))
        Assert.Equal(18, Itens.Count)
        Assert.Equal("18", Itens(17).getValue)
        Assert.StartsWith("18-Estoque de abertura", Itens(17).getText)
    End Sub

    <Fact>
    Public Sub CriaTabela_437_ListaDeCodigosFiltraOCombo()
        Dim Combo As New ComboBox
        TORROREXMonitorFuncoes.CriaTabela_437(Combo, Nothing, Nothing, False, "03, 18")
        Assert.Equal({"03", "18"}, Codigos(Combo, 2))
    End Sub

    <Fact>
    Public Sub CriaTabela_R1010_ItensComecamPeloCodigoDaNatureza()
        Dim Combo As New ComboBox
        TORROREXMonitorFuncoes.CriaTabela_R1010(Combo, False)
        Assert.Equal("01", Codigos(Combo, 2)(0))
        Assert.Equal("99", Codigos(Combo, 2).Last)
        Assert.Equal(3, Combo.FindString("04"))
    End Sub

End Class
