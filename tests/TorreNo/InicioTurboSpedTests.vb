''' <summary>
''' The start of TorreNo (the session values that frmLogin sets) and the classes and screens of the
''' group 002-start that run without a database.
''' </summary>
Public Class InicioTurboSpedTests

#Region "Sessão"

    <Fact>
    Public Sub Sessao_AConexaoQueOLoginGuardaEALidaPelaBiblioteca()
        ' frmLogin sets Diversos.ConnectionStringDB2; the library reads TORROREXFuncoes.Diversos.ConnectionStringDB2.
        Dim Anterior As String = TorreNo.Diversos.ConnectionStringDB2
        Try
            TorreNo.Diversos.ConnectionStringDB2 = "Provider=SQLOLEDB;Data Source=servidor.ini;Initial Catalog=MYGASGER"
            Assert.Equal("Provider=SQLOLEDB;Data Source=servidor.ini;Initial Catalog=MYGASGER", TORROREXFuncoes.Diversos.ConnectionStringDB2)
            Assert.Equal(TORROREXFuncoes.Diversos.VersaoExecutavel(), TorreNo.Diversos.VersaoExecutavel())
        Finally
            TorreNo.Diversos.ConnectionStringDB2 = Anterior
        End Try
    End Sub

    <Fact>
    Public Sub UltimaDataDestaCompetencia_FevereiroDeAnoBissexto()
        Dim Cultura As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("pt-BR")
        Try
            Assert.Equal("29/02/2024", TorreNo.Diversos.UltimaDataDestaCompetencia("02", "2024"))
            Assert.Equal("31/12/2023", TorreNo.Diversos.UltimaDataDestaCompetencia("12", "2023"))
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = Cultura
        End Try
    End Sub

#End Region

#Region "DARF"

    <Fact>
    Public Sub GerarCodigoDARF_Monta44DigitosComDVGeralEDosBlocos()
        Dim Cultura As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("pt-BR")
        Try
            Dim Boleto As New TorreNo.CodigoBarraBoletos
            Boleto.GerarCodigoDARF("12345678000195", "123,45", "31/01/2020", "10/01/2020", "5952")
            ' 8 5 6, DV, valor em centavos, 0064, fator de vencimento 10, moeda 1, CNPJ (12), receita, período 31.
            Assert.Equal("85650000001234500640010112345678000159520031", Boleto.CodigoBarraLinhaDigitavel)
            Assert.Equal("85650000001-8", Boleto.Bloco1)
            Assert.Equal("23450064001-1", Boleto.Bloco2)
            Assert.Equal("01123456780-5", Boleto.Bloco3)
            Assert.Equal("00159520031-0", Boleto.Bloco4)
            ' 22 characters of the bar font (one a pair of digits) between the start and stop marks.
            Assert.Equal(24, Boleto.CodigoBarraLinhaImprimivel.Length)
            Assert.StartsWith("(", Boleto.CodigoBarraLinhaImprimivel)
            Assert.EndsWith(")", Boleto.CodigoBarraLinhaImprimivel)
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = Cultura
        End Try
    End Sub

#End Region

#Region "Relatórios"

    <Fact>
    Public Sub CRWFactory_CabecalhoEFormulasNoRelatorio()
        Dim Fabrica As New TorreNo.CRWFactory
        Dim Rpt = CType(Fabrica.CriarRelatorioPadrao(False, "livro.rpt", "Livro", "Livro de Entradas", "SPD", "EMPRESA", "01/01/2024", "31/01/2024", "",
                                                     New String() {"Titulo", "", "Obs", "'nota'"}, New Object() {"P1", "abc"}), CrystalDecisions.CrystalReports.Engine.ReportDocument)
        Assert.Equal("""Livro de Entradas""", Rpt.DataDefinition.FormulaFields("Titulo").Text)
        Assert.Equal("'nota'", Rpt.DataDefinition.FormulaFields("Obs").Text)
    End Sub

    <Fact>
    Public Sub rptViewer_MostraORelatorioRecebido()
        Dim dados As New TorreNo.DataSetSNReceita()
        dados.Relatorio.AddRelatorioRow("EMPRESA", "", "I", "COMERCIO", "1000,00", "4,00", "40,00", "03/2024", "4,00")
        Dim relatorio As New TorreNo.rptSNReceita()
        relatorio.SetDataSource(dados)
        Using Tela As New TorreNo.rptViewer
            Tela.rptDocument = relatorio
            Tela.Show()
            Application.DoEvents()
            Dim Visualizador = Tela.Controls.OfType(Of CrystalDecisions.Windows.Forms.CrystalReportViewer)().Single()
            Assert.Same(relatorio, Visualizador.ReportSource)
        End Using
    End Sub

#End Region

#Region "Cadastros"

    <Fact>
    Public Sub CadProd_ColunasDaCaixaDeEntradaEFlagsSN()
        Dim Tabela As New DataTable
        For Each Coluna As String In {"Identificacao", "Nome", "UF", "CodigoCidade", "COD_AJ_APUR_11", "COD_AJ_APUR_12", "IgnorarSPEDSefaz", "TSPED", "Inexistente"}
            Tabela.Columns.Add(Coluna)
        Next
        Tabela.Rows.Add("12345678000195", "EMPRESA", "SP", "3550308", "SP010001", "SP020001", "S", "N", "x")
        Dim Cx As New TorreNo.CadProd
        Cx.PreencherMembros(Tabela.Rows(0))
        Assert.Equal("EMPRESA", Cx.NomeCaixaEntrada)
        Assert.Equal("SP", Cx.UFCaixaEntrada)
        Assert.Equal("3550308", Cx.CodigoCidadeCaixaEntrada)
        Assert.Equal("SP010001", Cx.COD_AJ_APUR)
        Assert.Equal("SP020001", Cx.COD_AJ_APUR_ENTRADA)
        Assert.True(Cx.IgnorarSPEDSefaz)
        Assert.Equal("N", Cx.TSPED)
    End Sub

    <Fact>
    Public Sub CadProd_MascarasSoAsLinhasCompletas()
        Using Grade As New DataGridView
            Grade.Columns.Add("ListaLike", "ListaLike")
            Grade.Columns.Add("ListaPi", "ListaPi")
            Grade.Columns.Add("ListaPf", "ListaPf")
            Grade.Rows.Add("789%", "1", "13")
            Grade.Rows.Add("", "", "")
            Grade.Rows.Add("20%", "2", "")
            Dim Linhas = TorreNo.CadProd.LinhasMascara(Grade)
            Assert.Single(Linhas)
            Assert.Equal({"789%", "1", "13"}, Linhas(0))
        End Using
    End Sub

    <Fact>
    Public Sub CadProd_SelectRegistroChegaAoBancoEAvisa()
        Using Respostas As New RespostasMensagens(DialogResult.OK)
            Assert.False(New TorreNo.CadProd().SelectRegistro("12345678000195"))
            Assert.Single(Respostas.Mensagens)
        End Using
    End Sub

    <Fact>
    Public Sub ConsultaDeAnexos_PeriodoAte2017OuAPartirDoAno()
        Dim Valores As New List(Of Object)
        Assert.Equal("VigenciaFinal <= ?", TorreNo.ConsultaDeAnexos.CondicaoPeriodo("Até 2017", Valores))
        Assert.Equal(New Date(2017, 12, 31), Valores(0))
        Valores.Clear()
        Assert.Equal("VigenciaInicio >= ?", TorreNo.ConsultaDeAnexos.CondicaoPeriodo("2018", Valores))
        Assert.Equal(New Date(2018, 1, 1), Valores(0))
    End Sub

#End Region

#Region "Eventos da NF-e"

    <Fact>
    Public Sub NFEEventos_ATelaJaAbreComAConexaoDoBanco()
        ' The screen keeps its OLE DB connection from its creation on; here OLE DB cannot be had.
        Assert.ThrowsAny(Of Exception)(Function() New TorreNo.frmNFEEventos)
    End Sub

#End Region

#Region "Filas do TurboSPED"

    <Fact>
    Public Sub FilasTSped_OsRecursosDasTelasTemAsImagensDasFilas()
        ' Both queue screens read their ImageList (the red, yellow and green status balls, keyed 0
        ' to 2) from their resources while they are built. (Under Mono the screens themselves stop
        ' earlier, at their Chart, which Mono does not implement.)
        For Each Tipo As Type In New Type() {GetType(TorreNo.frmAppFilasTSped), GetType(TorreNo.frmAppFilasTSped_Preto)}
            Dim Recursos As New System.ComponentModel.ComponentResourceManager(Tipo)
            Using Imagens As New ImageList
                Imagens.ImageStream = CType(Recursos.GetObject("ImageList1.ImageStream"), ImageListStreamer)
                Imagens.Images.SetKeyName(2, "ico-ball-green.png")
                Assert.Equal(16, Imagens.Images(2).Width)
            End Using
        Next
    End Sub

#End Region

    ''' <summary>Answers each message box opened on this thread, keeping its text.</summary>
    Private NotInheritable Class RespostasMensagens
        Implements IDisposable

        Public ReadOnly Mensagens As New List(Of String)
        Private ReadOnly Relogio As New Timer With {.Interval = 100}
        Private ReadOnly Resposta As DialogResult

        Public Sub New(ByVal Resposta As DialogResult)
            Me.Resposta = Resposta
            AddHandler Relogio.Tick, AddressOf Responde
            Relogio.Start()
        End Sub

        Private Sub Responde(ByVal sender As Object, ByVal e As EventArgs)
            For Each Caixa As Form In Application.OpenForms.Cast(Of Form).ToArray()
                If Caixa.InvokeRequired OrElse Not Caixa.Modal OrElse Caixa.GetType.Name <> "MessageBoxForm" Then Continue For
                Dim Campo = Caixa.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                Mensagens.Add(If(Campo Is Nothing, "", CStr(Campo.GetValue(Caixa))))
                Caixa.DialogResult = Resposta
            Next
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Relogio.Stop()
            Relogio.Dispose()
        End Sub
    End Class

#Region "Relatórios: fórmulas de seleção"

    <Fact>
    Public Sub CRWFactory_FormulaReg120LimpaOCOO_FINAindaQueNaoSejaAUltimaFormula()
        Dim Fabrica As New TorreNo.CRWFactory
        Dim Rpt = CType(Fabrica.CriarRelatorioPadrao(False, "livro.rpt", "Livro", "Livro de Entradas", "SPD", "EMPRESA", "01/01/2024", "31/01/2024", "",
                                                     New String() {"1", "2", "3", "4"},
                                                     New String() {"reg120", "''", "COO_FIN", "'123'", "Obs", "'nota'"}, New Object() {}), CrystalDecisions.CrystalReports.Engine.ReportDocument)
        Assert.Equal("@REG_SPD", Rpt.DataDefinition.FormulaFields("reg120").Text)
        Assert.Equal("", Rpt.DataDefinition.FormulaFields("COO_FIN").Text)
    End Sub

#End Region

End Class
