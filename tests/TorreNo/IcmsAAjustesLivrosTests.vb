''' <summary>
''' Adjustment screens and books of the ICMS (frmE220, frmE311, the fiscal books): the jobs that run
''' without the base (the ICMS book's sheets, the terms of the assessment books, the observations of
''' the entries book) and the rules they rest on. frmLivrosFiscais itself cannot be created under
''' Mono (it holds an OLE DB connection).
''' </summary>
Public Class IcmsAAjustesLivrosTests

    Private Const Membros As Reflection.BindingFlags = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Static Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public

    Private Shared Function Chama(ByVal Tipo As Type, ByVal Objeto As Object, ByVal Nome As String, ByVal ParamArray Argumentos() As Object) As Object
        Return Tipo.GetMethod(Nome, Membros).Invoke(Objeto, Argumentos)
    End Function

    Private Shared Function Controle(Of T)(ByVal Objeto As Object, ByVal Nome As String) As T
        Dim Campo = Objeto.GetType.GetField(Nome, Membros)
        If Campo IsNot Nothing Then Return CType(Campo.GetValue(Objeto), T)
        Return CType(Objeto.GetType.GetProperty(Nome, Membros).GetValue(Objeto), T)
    End Function

    Private Const Base As String = "Provider=SQLOLEDB;Data Source=servidor.do.ini;Initial Catalog=SPED"

    ''' <summary>Shows a screen as its menu item does and returns what its Load threw (to the message loop's handler, as on Windows).</summary>
    Private Shared Function ErrosAoAbrir(ByVal Tela As Form) As List(Of Exception)
        Dim Erros As New List(Of Exception)
        Dim Registra As Threading.ThreadExceptionEventHandler = Sub(s, ev) Erros.Add(ev.Exception)
        AddHandler Application.ThreadException, Registra
        Try
            Tela.Show()
        Finally
            RemoveHandler Application.ThreadException, Registra
            Tela.Close()
        End Try
        Return Erros
    End Function

    <Fact>
    Public Sub ApuracaoICMS_ComoOMenuAbre_SeCriaSemConexaoEOLoadChegaABase()
        ' The menu builds the screen before handing it the connection strings: the date event runs
        ' while it is built and reads no base then. The Load reaches the base (none here).
        Dim Tela As New TorreNo.frmApuracaoICMS()
        Tela.CaixaEntrada = "12345678000199"
        Tela.ConnectionStringSPED = Base
        Tela.MySettingsConnectionStringMYGASGER = Base
        Tela.MySettingsConnectionStringCENTRALIZADOR = Base
        Assert.IsType(Of NotImplementedException)(Assert.Single(ErrosAoAbrir(Tela)))
    End Sub

    <Fact>
    Public Sub ApuracaoICMS_UFProibidaOuEmBrancoDesligaOsBotoesDaSTEDoDIFAL()
        ' A state chosen in an open competence enables the ST (or DIFAL) buttons; the next state, once
        ' the operation is prohibited, or a blank one must not keep them (the base's errors are answered).
        For Each Nomes In {({"cmbUF", "btnSalvarST", "btnAdicionarST", "btnLimparST"}), ({"cmbUF_DIFAL", "btnSalvar_DIFAL", "btnAdicionar_DIFAL", "btnLimparDIFAL"})}
            Using Respostas As New RespostasMensagens(DialogResult.OK), Tela As New TorreNo.frmApuracaoICMS()
                Dim UF = Controle(Of ComboBox)(Tela, Nomes(0)), Salvar = Controle(Of Button)(Tela, Nomes(1))
                UF.Items.AddRange(New Object() {"", "RJ", "SP"})
                UF.SelectedIndex = 1
                Assert.True(Salvar.Enabled)
                GetType(TorreNo.frmApuracaoICMS).GetField("OperacaoProibida", Membros).SetValue(Tela, True)
                UF.SelectedIndex = 2
                Assert.False(Salvar.Enabled Or Controle(Of Button)(Tela, Nomes(2)).Enabled Or Controle(Of Button)(Tela, Nomes(3)).Enabled)
                GetType(TorreNo.frmApuracaoICMS).GetField("OperacaoProibida", Membros).SetValue(Tela, False)
                UF.SelectedIndex = 1
                UF.SelectedIndex = 0
                Assert.False(Salvar.Enabled)
            End Using
        Next
    End Sub

    <Fact>
    Public Sub R1921_ComoOMenuAbre_ComecaNaCompetenciaAbertaDaCaixa()
        ' The menu hands over no competence: the screen reads the inbox's first open one from the base (none here).
        Dim Tela As New TorreNo.frmR1921 With {.CaixaEntrada = "12345678000199", .ConnectionStringSPED = Base,
                                               .MySettingsConnectionStringCENTRALIZADOR = Base, .MySettingsConnectionStringMYGASGER = Base}
        Dim Erro As Exception = Assert.Single(ErrosAoAbrir(Tela))
        Assert.IsType(Of NotImplementedException)(Erro)
        Assert.Contains("CompetenciaAtual", Erro.StackTrace)
    End Sub

    <Fact>
    Public Sub R1921_OutraCompetenciaLevaOPeriodoAoMesEscolhido()
        ' After Novo frees the competence picker, a month picked there becomes the period saved.
        Dim Cultura As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("pt-BR")
        Dim Tela As New TorreNo.frmR1921
        Try
            Controle(Of DateTimePicker)(Tela, "dtpCompetencia").Value = New Date(2024, 2, 1)
            Assert.Equal(New Date(2024, 2, 1), Controle(Of DateTimePicker)(Tela, "dtpDtIni").Value.Date)
            Assert.Equal(New Date(2024, 2, 29), Controle(Of DateTimePicker)(Tela, "dtpDtFin").Value.Date)
        Finally
            Tela.Dispose()
            Threading.Thread.CurrentThread.CurrentCulture = Cultura
        End Try
    End Sub

    <Fact>
    Public Sub LivroICMS_ConjuntosDoProcedimentoViramFolhasELayouts()
        Dim Livro As New TorreNo.Relatorio.Livro_RegistroApuracaoICMSDataTable
        Dim Cfop As New DataTable
        For Each Coluna In {"CFOP", "ValorContabil", "ValorBase", "ValorImposto", "ValorIsentas", "ValorOutras"}
            Cfop.Columns.Add(Coluna)
        Next
        Cfop.Rows.Add("6102", "200.00", "200.00", "24.00", "0", "0")
        Dim Topicos As New DataTable
        For Each Coluna In {"GRU01", "GRU02", "DescGru01", "DescricaoComplementar", "ValorAjuste", "ValorTopico"}
            Topicos.Columns.Add(Coluna)
        Next
        Topicos.Rows.Add("002", "SP020740", "Outros Débitos", "estorno", "10.00", "10.00")

        Dim Saida = CType(Chama(GetType(TorreNo.frmLivrosFiscais), Nothing, "LinhaDoLivroICMS", Livro, 1, Cfop.Rows(0), New Date(2024, 3, 1)), TorreNo.Relatorio.Livro_RegistroApuracaoICMSRow)
        Assert.Equal("2", Saida.Layout)
        Assert.Equal("2", Saida.Folha)
        Assert.Equal("6000 - Saídas e/ou Aquisição de Serviços de outros Estados", Saida.GRU01)
        Assert.Equal("03/2024", Saida.Competencia)

        Dim Ajuste = CType(Chama(GetType(TorreNo.frmLivrosFiscais), Nothing, "LinhaDoLivroICMS", Livro, 2, Topicos.Rows(0), New Date(2024, 3, 1)), TorreNo.Relatorio.Livro_RegistroApuracaoICMSRow)
        Assert.Equal("3", Ajuste.Layout)
        Assert.Equal("Outros Débitos", Ajuste.Topico)
        Assert.Equal("ESTORNO", Ajuste.DescricaoComplementar)
    End Sub

    <Fact>
    Public Sub TermosDoLivroDeApuracao_LevamTituloEModelo()
        Using Livro As New TorreNo.LivrosFiscaisBase
            Dim Base = GetType(TorreNo.LivrosFiscaisBase)
            For Each Nome In {"txtRegistroNumero", "txtOrgao", "txtSocioResponsavelNome", "txtSocioResponsavelCPF"}
                Base.GetProperty(Nome, Membros).SetValue(Livro, New TextBox)
            Next
            For Each Nome In {"txtDataDoArquivamento", "txtDataDeAbertura", "txtDataDoEncerramento"}
                Base.GetProperty(Nome, Membros).SetValue(Livro, New DateTimePicker)
            Next
            For Each Nome In {"rbComercio", "rbIndustria"}
                Base.GetProperty(Nome, Membros).SetValue(Livro, New RadioButton)
            Next
            Dim Tabela As New TorreNo.Relatorio.Livro_E_SDataTable
            Base.GetField("Tabela", Membros).SetValue(Livro, Tabela)
            Base.GetField("Relatorio", Membros).SetValue(Livro, "REGISTRO DE APURACAO DE ICMS")
            Base.GetField("ModeloDoTermo", Membros).SetValue(Livro, "Modelo P9")
            Chama(Base, Livro, "RegistroDe_E_S_TermosDe_A_E")
            Dim Textos = Tabela.Select(Function(L) L.Texto).ToList
            Assert.Equal(2, Textos.Where(Function(T) T.Contains("Modelo P9")).Count)
            Assert.Contains(Textos, Function(T) T.Contains("REGISTRO DE APURACAO DE ICMS"))
            Assert.Contains(Textos, Function(T) T.Contains("Termo de Encerramento"))
        End Using
    End Sub

    <Fact>
    Public Sub RegistroDeEntradas_LinhasDoMesmoDocumentoSaoAsDeMesmoNumeroDataEParticipante()
        Dim Tabela As New DataTable
        For Each Coluna In {"NUM_DOC", "DT_DOC", "COD_PART"}
            Tabela.Columns.Add(Coluna)
        Next
        Tabela.Rows.Add("10", "01/03/2024", "A")
        Tabela.Rows.Add("10", "01/03/2024", "A")
        Tabela.Rows.Add("10", "01/03/2024", "B")
        Tabela.Rows.Add("O'11", "01/03/2024", "A")
        Dim Filtro = CStr(Chama(GetType(TorreNo.LivrosFiscaisBase), Nothing, "FiltroDocumento", Tabela, Tabela.Rows(0)))
        Assert.Equal(2, Tabela.Select(Filtro).Length)
        Assert.Single(Tabela.Select(CStr(Chama(GetType(TorreNo.LivrosFiscaisBase), Nothing, "FiltroDocumento", Tabela, Tabela.Rows(3)))))
    End Sub

    <Fact>
    Public Sub ObservacoesC195_AcrescentadasComCodigoETexto()
        Dim C195 As New DataTable
        C195.Columns.Add("COD_OBS")
        C195.Columns.Add("TXT_COMPL")
        C195.Rows.Add("001", "Devolução parcial")
        C195.Rows.Add("002", "")
        Dim Texto = CStr(Chama(GetType(TorreNo.LivrosFiscaisBase), Nothing, "AcrescentaObservacoesC195", "DV", C195))
        Assert.Equal("DV OBS 001: Devolução parcial OBS 002", Texto)
    End Sub

    <Fact>
    Public Sub E220_RegistroSalvoTravaOsCamposChaveENovoDestrava()
        Using Tela As New TorreNo.frmE220
            Chama(GetType(TorreNo.frmE220), Tela, "TrataCamposChave", "E240", True)
            Assert.False(Controle(Of TextBox)(Tela, "txtE240NroDoc").Enabled)
            Assert.True(Controle(Of TextBox)(Tela, "txtE240VlrAjuste").Enabled)
            Chama(GetType(TorreNo.frmE220), Tela, "TrataCamposChave", "E240", False)
            Assert.True(Controle(Of TextBox)(Tela, "txtE240NroDoc").Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub E220_CodigoDeReceitaDigitadoEscolheOCodigoEFDQueComecaPorEle()
        Using Tela As New TorreNo.frmE220
            Dim Combo = Controle(Of ComboBox)(Tela, "cmbCodigoRecEFDICMS")
            Combo.Items.AddRange(New Object() {"", "100-4 ICMS Recolhimentos Especiais", "247-1 ICMS Substituição Tributária por Operação"})
            Controle(Of TextBox)(Tela, "txtE250CodigoReceita").Text = "247-1"
            Chama(GetType(TorreNo.frmE220), Tela, "txtE250CodigoReceita_LostFocus", Tela, EventArgs.Empty)
            Assert.Equal(2, Combo.SelectedIndex)
        End Using
    End Sub

    <Fact>
    Public Sub E311_OrigensGeradasPeloSistemaNaoSaoEditadas()
        Using Tela As New TorreNo.frmE311
            Dim Gerada = Function(Origem As String) CBool(Chama(GetType(TorreNo.frmE311), Tela, "fOrigemTela", Origem))
            Assert.True(Gerada("11"))
            Assert.True(Gerada("26"))
            Assert.False(Gerada("14"))
            Assert.False(Gerada("000"))
        End Using
    End Sub

    <Fact>
    Public Sub E111_OrigemForaDe200A250_NaoLiberaSalvar()
        Using Tela As New TorreNo.frmE111, Respostas As New RespostasMensagens(DialogResult.OK)
            Dim Origem = Controle(Of TextBox)(Tela, "txtOrigemTela")
            Origem.Enabled = True
            Origem.Text = "2000"
            Chama(GetType(TorreNo.frmE111), Tela, "txtOrigemTela_LostFocus", Tela, EventArgs.Empty)
            Assert.False(Controle(Of ToolStripButton)(Tela, "btnE111Salvar").Enabled)
            Origem.Text = "210"
            Chama(GetType(TorreNo.frmE111), Tela, "txtOrigemTela_LostFocus", Tela, EventArgs.Empty)
            Assert.True(Controle(Of ToolStripButton)(Tela, "btnE111Salvar").Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub ConferenciaLivroApuracao_AbreNaCompetenciaCorrenteSemPlanilhaParaExecutar()
        ' The program runs under pt-BR: its dates are written day first.
        Dim Cultura = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("pt-BR")
        Try
            Using Tela As New TorreNo.TORROREXConferenciaLivroApuracao
                Tela.Show()
                Application.DoEvents()
                Assert.False(Controle(Of ToolStripButton)(Tela, "btnExecutar").Enabled)
                Dim Competencia = Controle(Of DateTimePicker)(Tela, "txtCompetencia")
                Assert.Equal(New Date(Now.Year, Now.Month, 1), Competencia.Value.Date)
                Competencia.Value = New Date(2024, 3, 1)
                Assert.Equal("3", Tela.Mes)
                Assert.Equal("2024", Tela.Ano)
                Tela.Close()
            End Using
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = Cultura
        End Try
    End Sub

End Class
