''' <summary>
''' The granted-credit screen (frmTORROREXDivergenciasICMSCreditoOutorgado): its report of the
''' sales-average option and the end-day rule its query rests on.
''' </summary>
Public Class DivergenciasCreditoOutorgadoTests

    ''' <summary>
    ''' The screen holds an OleDbConnection field, whose constructor throws under Mono; this runs
    ''' Form's constructor and the screen's own InitializeComponent alone, so the controls and
    ''' their Handles are what the program has.
    ''' </summary>
    Private Shared Function TelaSemConexao() As TorreNo.frmTORROREXDivergenciasICMSCreditoOutorgado
        Dim Tela = CType(Runtime.Serialization.FormatterServices.GetUninitializedObject(GetType(TorreNo.frmTORROREXDivergenciasICMSCreditoOutorgado)), TorreNo.frmTORROREXDivergenciasICMSCreditoOutorgado)
        GetType(Form).GetConstructor(Type.EmptyTypes).Invoke(Tela, Nothing)
        GetType(TorreNo.frmTORROREXDivergenciasICMSCreditoOutorgado).GetMethod("InitializeComponent", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Tela, Nothing)
        Return Tela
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

    ''' <summary>A control of the screen (Friend WithEvents), by its name.</summary>
    Private Shared Function Membro(Of T)(ByVal Tela As Form, ByVal Nome As String) As T
        Return CType(Tela.GetType.GetProperty(Nome, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(Tela), T)
    End Function

    ''' <summary>Binds the table to the screen's grid without showing the screen.</summary>
    Private Shared Sub Preenche(ByVal Tela As Form, ByVal Nome As String, ByVal Tabela As DataTable)
        Dim Dtg As DataGridView = Membro(Of DataGridView)(Tela, Nome)
        Dtg.BindingContext = New BindingContext()
        Dtg.AllowUserToAddRows = False
        Dtg.DataSource = Tabela
    End Sub

    <Fact>
    Public Sub RelatorioMediaNoFaturamento_LevaOsMesesDaGradeEOEstornoAoCrystal()
        ComCulturaBR(
            Sub()
                Dim Tela = TelaSemConexao()
                Membro(Of DateTimePicker)(Tela, "dtpCompetencia").Value = New Date(2023, 5, 1)
                Tela.CaixaEntrada = "0001"
                Tela.NomeCaixaEntrada = "LOJA"

                Dim Meses As New DataTable
                For Each Coluna In {"Mes", "Ano", "ValorSaidasCreditoOutorgado", "ValorSaidas"}
                    Meses.Columns.Add(Coluna)
                Next
                Meses.Rows.Add("4", "2023", "1000,00", "4000,00")
                Meses.Rows.Add("", "", "1000,00", "4000,00")
                Dim Medias As New DataTable
                For Each Coluna In {"MediaValorSaidasCreditoOutorgado", "MediaValorSaidas", "ValorICMS", "ValorE111"}
                    Medias.Columns.Add(Coluna)
                Next
                Medias.Rows.Add("1000", "4000", "800", "1234,5")
                Preenche(Tela, "dtg", Meses)
                Preenche(Tela, "dtg2", Medias)

                Dim Relatorio As CrystalDecisions.CrystalReports.Engine.ReportDocument = Nothing
                Dim Linhas As DataTable = Nothing
                Using Visor As New FechaVisualizador(Sub(v)
                                                          Relatorio = CType(v.rptDocument, CrystalDecisions.CrystalReports.Engine.ReportDocument)
                                                          Linhas = CType(v.Controls.OfType(Of CrystalDecisions.Windows.Forms.CrystalReportViewer)().Single().Controls.OfType(Of DataGridView)().Single().DataSource, DataTable)
                                                      End Sub)
                    Try
                        Tela.RelCreditoOutorgadoComMediaNoFaturamento()
                    Catch ex As NullReferenceException
                        ' The Finally closes the screen's OleDb connection, which Mono cannot create.
                    End Try
                End Using

                Assert.IsType(Of TORROREXFuncoes.rptCreditoOutorgado_Com_Media_No_Faturamento)(Relatorio)
                Assert.Equal("'05/2023'", Relatorio.DataDefinition.FormulaFields("Competencia").Text)
                Assert.Equal("'( 0001 ) - LOJA'", Relatorio.DataDefinition.FormulaFields("CaixaEntrada").Text)
                Assert.Equal("'1.234,50'", Relatorio.DataDefinition.FormulaFields("ValorE111").Text)
                ' The row without a year stays out; the month goes into Nome.
                Dim Linha As DataRow = Assert.Single(Linhas.Rows.Cast(Of DataRow))
                Assert.Equal("4", Linha("Nome"))
                Assert.Equal(1000D, CDec(Linha("tCANtDesc")))
            End Sub)
    End Sub

    <Theory>
    <InlineData("", "15", "")>
    <InlineData("1", "", "30")>
    <InlineData("1", "31", "30")>
    <InlineData("20", "10", "")>
    Public Sub DiaFinal_SegueODiaInicialEOMes(ByVal De As String, ByVal Ate As String, ByVal Esperado As String)
        ComCulturaBR(
            Sub()
                Dim Tela = TelaSemConexao()
                Membro(Of DateTimePicker)(Tela, "dtpCompetencia").Value = New Date(2023, 4, 1)
                Membro(Of TextBox)(Tela, "txtDe").Text = De
                Membro(Of ToolStripTextBox)(Tela, "txtAte").Text = Ate
                GetType(TorreNo.frmTORROREXDivergenciasICMSCreditoOutorgado).GetMethod("txtAte_Leave_LostFocus", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Tela, New Object() {Nothing, EventArgs.Empty})
                Assert.Equal(Esperado, Membro(Of ToolStripTextBox)(Tela, "txtAte").Text)
            End Sub)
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

End Class
