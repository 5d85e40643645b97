''' <summary>
''' The federal divergence screen (frmTORROREXDivergencias): its PIS/COFINS reports printed from the
''' grid, and the filter and copy rules they rest on.
''' </summary>
Public Class DivergenciasPisCofinsTests

    ''' <summary>
    ''' The screen holds OleDb fields, which Mono cannot create; this runs Form's constructor and the
    ''' screen's own InitializeComponent alone, so the controls and their Handles are the program's.
    ''' </summary>
    Private Shared Function TelaSemConexao() As TorreNo.frmTORROREXDivergencias
        Dim Tela = CType(Runtime.Serialization.FormatterServices.GetUninitializedObject(GetType(TorreNo.frmTORROREXDivergencias)), TorreNo.frmTORROREXDivergencias)
        GetType(Form).GetConstructor(Type.EmptyTypes).Invoke(Tela, Nothing)
        ' The text fields start empty, as their initializers leave them.
        For Each Texto In GetType(TorreNo.frmTORROREXDivergencias).GetFields(Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.DeclaredOnly)
            If Texto.FieldType Is GetType(String) Then Texto.SetValue(Tela, "")
        Next
        Chama(Tela, "InitializeComponent")
        Tela.CaixaEntrada = "0001"
        Tela.NomeCaixaEntrada = "LOJA"
        Membro(Of DateTimePicker)(Tela, "dtpCompetencia").Value = New Date(2023, 5, 1)
        Return Tela
    End Function

    Private Shared Function Chama(ByVal Tela As Form, ByVal Nome As String, ParamArray Argumentos() As Object) As Object
        Return GetType(TorreNo.frmTORROREXDivergencias).GetMethod(Nome, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Tela, Argumentos)
    End Function

    Private Shared Function Membro(Of T)(ByVal Tela As Form, ByVal Nome As String) As T
        Return CType(Tela.GetType.GetProperty(Nome, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(Tela), T)
    End Function

    ''' <summary>Document type and report view as Form_Load offers them, then a report option clicked.</summary>
    Private Shared Sub Escolhe(ByVal Tela As Form, ByVal Tipo As String, ByVal Opcao As String)
        Dim Tipos = Membro(Of ToolStripComboBox)(Tela, "cmbTipoDocumento")
        Tipos.Items.AddRange({"Entrada", "Saída", "ECF", "NFC", "SAT"})
        Dim Visao = Membro(Of ToolStripComboBox)(Tela, "cmbTipoRelatorio")
        Visao.Items.AddRange({"Analítico", "Sintético"})
        Visao.SelectedIndex = 0
        Tipos.SelectedIndex = Tipos.Items.IndexOf(Tipo)
        Membro(Of ToolStripMenuItem)(Tela, Opcao).PerformClick()
    End Sub

    Private Shared Sub Preenche(ByVal Tela As Form, ByVal Tabela As DataTable)
        Dim Dtg As DataGridView = Membro(Of DataGridView)(Tela, "dtg")
        Dtg.BindingContext = New BindingContext()
        Dtg.AllowUserToAddRows = False
        Dtg.DataSource = Tabela
    End Sub

    Private Shared Function Tabela(ByVal Colunas() As String, ParamArray Linhas()() As Object) As DataTable
        Dim T As New DataTable
        For Each Coluna In Colunas
            T.Columns.Add(Coluna, GetType(Object))
        Next
        For Each Linha In Linhas
            T.Rows.Add(Linha)
        Next
        Return T
    End Function

    ''' <summary>Prints with the screen's Imprimir button and returns the report the viewer got.</summary>
    Private Shared Function Imprime(ByVal Tela As Form) As CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim Relatorio As CrystalDecisions.CrystalReports.Engine.ReportDocument = Nothing
        Using Visor As New FechaVisualizador(Sub(v) Relatorio = CType(v.rptDocument, CrystalDecisions.CrystalReports.Engine.ReportDocument))
            Chama(Tela, "btnImprimir_Click", Nothing, EventArgs.Empty)
        End Using
        Return Relatorio
    End Function

    Private Shared Sub ComCulturaBR(ByVal Acao As Action)
        Dim Anterior As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("pt-BR")
        Try
            Acao()
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = Anterior
        End Try
    End Sub

    <Fact>
    Public Sub ImprimirSAT_LevaAGradeDoProcedimentoAoRelatorioAnalitico()
        ComCulturaBR(
            Sub()
                Dim Tela = TelaSemConexao()
                Escolhe(Tela, "SAT", "optPisCofins_SAT")
                Preenche(Tela, Tabela({"COD_ITEM", "C170_CST_PIS", "C170_ALIQ_PIS", "Extra"}, New Object() {"P1", "01", "1,65", "x"}))

                Dim Relatorio = Imprime(Tela)

                Assert.IsType(Of TorreNo.rpt_Diverge_PISCOFINS_SAT_Analit)(Relatorio)
                Assert.StartsWith("'4 - ", Relatorio.DataDefinition.FormulaFields("Titulo").Text)
                Assert.Equal("'05/2023'", Relatorio.DataDefinition.FormulaFields("Competencia").Text)
                Assert.Equal("'0001 (LOJA)'", Relatorio.DataDefinition.FormulaFields("CaixaEntrada").Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub ImprimirExclusaoICMS_VisaoCalculadoUsaOTituloDaVisao62()
        Dim Tela = TelaSemConexao()
        Escolhe(Tela, "Entrada", "optRelExclusaoICMS_DivergenciaVl_Calc_vs_BC_Escr")
        Preenche(Tela, Tabela({"NUM_DOC", "C170_VL_PIS", "CALC_PIS"}, New Object() {"10", 16.5D, 16.4D}))

        Dim Relatorio = Imprime(Tela)

        Assert.IsType(Of TorreNo.rpt_Diverge_XML_Saida)(Relatorio)
        Assert.StartsWith("'6.2 - ", Relatorio.DataDefinition.FormulaFields("Titulo").Text)
        Assert.EndsWith("- Entrada'", Relatorio.DataDefinition.FormulaFields("Titulo").Text)
    End Sub

    <Fact>
    Public Sub CopiaDaGrade_LevaAsColunasDeMesmoNomeEPulaOQueNaoCabe()
        ComCulturaBR(
            Sub()
                Dim Tela = TelaSemConexao()
                Preenche(Tela, Tabela({"COD_ITEM", "DT_DOC", "C170_ALIQ_PIS", "C170_VL_PIS", "Extra"},
                                      New Object() {"P1", New Date(2023, 5, 9), "1,65", "abc", "x"},
                                      New Object() {DBNull.Value, "", Nothing, 2D, "y"}))

                Dim Diver = CType(Chama(Tela, "CopiaGradeParaDivergencias"), TorreNo.Relatorio.DIVERGENCIASDataTable)

                Assert.Equal(2, Diver.Rows.Count)
                Dim Primeira As DataRow = Diver.Rows(0)
                Assert.Equal("P1", Primeira("COD_ITEM"))
                Assert.Equal("09/05/2023", Primeira("DT_DOC"))
                Assert.Equal(1.65D, Primeira("C170_ALIQ_PIS"))
                Assert.True(IsDBNull(Primeira("C170_VL_PIS")))
                Dim Segunda As DataRow = Diver.Rows(1)
                Assert.True(IsDBNull(Segunda("COD_ITEM")))
                Assert.Equal(2D, Segunda("C170_VL_PIS"))
            End Sub)
    End Sub

    <Theory>
    <InlineData("", "", "", "", "")>
    <InlineData("123", "5102", "5405, x,6102", " AND b.NUM_DOC = ? AND b.C170_CFOP = ? AND b.C170_CFOP NOT IN (?,?)", "123|5102|5405|6102")>
    <InlineData("abc", "", """5405""", " AND b.C170_CFOP NOT IN (?)", "5405")>
    Public Sub FiltroDocumentoCFOP_LevaOsValoresComoParametrosNaOrdem(ByVal Numero As String, ByVal CFOP As String, ByVal Ignorar As String, ByVal Esperado As String, ByVal ValoresEsperados As String)
        Dim Tela = TelaSemConexao()
        Membro(Of ToolStripTextBox)(Tela, "txtNroNF").Text = Numero
        Membro(Of ToolStripTextBox)(Tela, "txtCFOP").Text = CFOP
        Membro(Of ToolStripTextBox)(Tela, "txtCFOPNAO").Text = Ignorar
        Dim Valores As New List(Of String)

        Dim Filtro = CStr(Chama(Tela, "FiltroDocumentoCFOP", "b.NUM_DOC", "b.C170_CFOP", Valores))

        Assert.Equal(Esperado, Filtro)
        Assert.Equal(ValoresEsperados, String.Join("|", Valores))
    End Sub

    ''' <summary>Closes each report viewer opened modally on this thread, handing it over first.</summary>
    Private NotInheritable Class FechaVisualizador
        Implements IDisposable

        Private ReadOnly Relogio As New Timer With {.Interval = 100}
        Private ReadOnly AoAbrir As Action(Of TorreNo.rptViewer)

        Public Sub New(ByVal AoAbrir As Action(Of TorreNo.rptViewer))
            Me.AoAbrir = AoAbrir
            AddHandler Relogio.Tick, AddressOf Fecha
            Relogio.Start()
        End Sub

        Private Sub Fecha(ByVal sender As Object, ByVal e As EventArgs)
            For Each Visor In Application.OpenForms.OfType(Of TorreNo.rptViewer)().ToArray()
                If Not Visor.Modal Then Continue For
                AoAbrir(Visor)
                Visor.DialogResult = DialogResult.OK
            Next
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Relogio.Stop()
            Relogio.Dispose()
        End Sub
    End Class

    <Fact>
    Public Sub ImprimirXMLVersusEscrituradoSinteticoEntradas_LevaOCSTDaCofinsDoXML()
        ComCulturaBR(
            Sub()
                Dim Tela = TelaSemConexao()
                Escolhe(Tela, "Entrada", "optXML_VERSUS_Escrituracao")
                Membro(Of ToolStripComboBox)(Tela, "cmbTipoRelatorio").SelectedIndex = 1
                ' The columns of the summary query: the XML CSTs come as CSTPIS and CSTCOFINS.
                Preenche(Tela, Tabela({"COD_PART", "SER", "NUM_DOC", "COD_MOD", "DT_E_S", "C170_COD_ITEM", "R150_PART_NOME", "C170_DESCR_COMPL",
                                       "C170_CST_PIS", "CSTPIS", "C170_CST_COFINS", "CSTCOFINS", "C170_ALIQ_PIS", "LRealPISAliq", "C170_ALIQ_COFINS", "LRealCOFINSAliq", "Observacao"},
                                      New Object() {"", "", "", "NFE", "", "P1", "FORNECEDOR", "PRODUTO", "50", "50", "50", "70", "1,65", "1,65", "7,60", "7,60", ""}))
                Dim Linhas As DataTable = Nothing

                Using Visor As New FechaVisualizador(Sub(v) Linhas = CType(v.Controls.OfType(Of CrystalDecisions.Windows.Forms.CrystalReportViewer)().Single().Controls.OfType(Of DataGridView)().Single().DataSource, DataTable))
                    Try
                        Chama(Tela, "Relatorio_XML_VERSUS_Escrituracao_Entradas")
                    Catch ex As Reflection.TargetInvocationException When TypeOf ex.InnerException Is NullReferenceException
                        ' The Finally closes the screen's OleDb connection, which Mono cannot create.
                    End Try
                End Using

                Assert.Equal("50", Linhas.Rows(0)("XML_CSTPis"))
                Assert.Equal("70", Linhas.Rows(0)("XML_CSTCofins"))
            End Sub)
    End Sub

    <Fact>
    Public Sub AtualizarSemRelatorio_DeixaImprimirEExportarDesligados()
        Dim Tela = TelaSemConexao()
        Escolhe(Tela, "ECF", "optPisCofins_ECF")

        ' No to "Deseja imprimir o Relatório ...?" ends the ECF report before any query.
        Using Respostas As New RespostasMensagens(DialogResult.No)
            Chama(Tela, "btnRefresh_Click", Nothing, EventArgs.Empty)
        End Using

        Assert.False(Membro(Of ToolStripButton)(Tela, "btnImprimir").Enabled)
        Assert.False(Membro(Of ToolStripMenuItem)(Tela, "btnGerarPlanilhaExcel").Enabled)
    End Sub

End Class
