''' <summary>
''' The ICMS divergence screen (frmTORROREXDivergenciasICMS): a report printed from the grid, the
''' single-choice group of its options and its situation filters.
''' </summary>
Public Class DivergenciasIcmsTests

    ''' <summary>
    ''' The screen holds OleDb fields, which Mono cannot create; this runs Form's constructor and the
    ''' screen's own InitializeComponent alone, so the controls and their Handles are the program's.
    ''' </summary>
    Private Shared Function TelaSemConexao(ByVal Tipo As String) As TorreNo.frmTORROREXDivergenciasICMS
        Dim Tela = CType(Runtime.Serialization.FormatterServices.GetUninitializedObject(GetType(TorreNo.frmTORROREXDivergenciasICMS)), TorreNo.frmTORROREXDivergenciasICMS)
        GetType(Form).GetConstructor(Type.EmptyTypes).Invoke(Tela, Nothing)
        ' The text fields start empty, as their initializers leave them.
        For Each Texto In GetType(TorreNo.frmTORROREXDivergenciasICMS).GetFields(Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.DeclaredOnly)
            If Texto.FieldType Is GetType(String) Then Texto.SetValue(Tela, "")
        Next
        Chama(Tela, "InitializeComponent")
        Tela.CaixaEntrada = "0001"
        Tela.NomeCaixaEntrada = "LOJA"
        Membro(Of DateTimePicker)(Tela, "dtpCompetencia").Value = New Date(2023, 5, 1)
        Dim Tipos = Membro(Of ToolStripComboBox)(Tela, "cmbTipoDocumento")
        Tipos.Items.Add(Tipo)
        Tipos.SelectedIndex = 0
        Return Tela
    End Function

    Private Shared Function Chama(ByVal Tela As Form, ByVal Nome As String, ParamArray Argumentos() As Object) As Object
        Return GetType(TorreNo.frmTORROREXDivergenciasICMS).GetMethod(Nome, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance).Invoke(Tela, Argumentos)
    End Function

    Private Shared Function Membro(Of T)(ByVal Tela As Form, ByVal Nome As String) As T
        Return CType(Tela.GetType.GetProperty(Nome, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(Tela), T)
    End Function

    Private Shared Function Campo(ByVal Tela As Form, ByVal Nome As String) As Object
        Return GetType(TorreNo.frmTORROREXDivergenciasICMS).GetField(Nome, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(Tela)
    End Function

    ''' <summary>Clicks a menu option as the user does (enabled first, since Load enables by UF).</summary>
    Private Shared Sub Clica(ByVal Tela As Form, ByVal Nome As String)
        Dim Opcao = Membro(Of ToolStripMenuItem)(Tela, Nome)
        Opcao.Enabled = True
        Opcao.PerformClick()
    End Sub

    <Fact>
    Public Sub ImprimirFEEF_LevaAGradeAoRelatorioComOTituloDaOpcao()
        Dim Tela = TelaSemConexao("55-NFe (Saída) ")
        Clica(Tela, "btnFEEF")
        Preenche(Tela, Grade({"NUM_DOC", "COD_PART"}, New Object() {"123", "PART1"}))

        Dim Relatorio As CrystalDecisions.CrystalReports.Engine.ReportDocument = Nothing
        Using Visor As New FechaVisualizador(Sub(v) Relatorio = CType(v.rptDocument, CrystalDecisions.CrystalReports.Engine.ReportDocument))
            Chama(Tela, "btnImprimir_Click", Nothing, EventArgs.Empty)
        End Using

        Assert.IsType(Of TorreNo.rpt_Diverge_FEEF)(Relatorio)
        Assert.Equal("'NFs do Fundo Estadual de Equilíbrio Fiscal - FEEF'", Relatorio.DataDefinition.FormulaFields("Titulo").Text)
        Assert.Equal("'LOJA (0001) '", Relatorio.DataDefinition.FormulaFields("CaixaEntrada").Text)
        Assert.Equal("'05/2023'", Relatorio.DataDefinition.FormulaFields("Competencia").Text)
    End Sub

    <Theory>
    <InlineData("btnFEEF", "btnTipoItem278")>
    <InlineData("btnTipoItem278", "btnFEEF")>
    Public Sub Opcoes_SoAUltimaClicadaFicaMarcada(ByVal Primeira As String, ByVal Segunda As String)
        Dim Tela = TelaSemConexao("55-NFe (Saída) ")
        Clica(Tela, Primeira)
        Clica(Tela, Segunda)
        Assert.False(Membro(Of ToolStripMenuItem)(Tela, Primeira).Checked)
        Assert.True(Membro(Of ToolStripMenuItem)(Tela, Segunda).Checked)
    End Sub

    <Fact>
    Public Sub SomenteQuebras_DesmarcaComQuebrasEGuardaOEstado()
        Dim Tela = TelaSemConexao("55-NFe (Saída) ")
        Clica(Tela, "btnEmissaoPropria")
        Assert.True(Membro(Of ToolStripMenuItem)(Tela, "btnComQuebras").Checked)

        Clica(Tela, "btnSomenteQuebras")
        Clica(Tela, "btnCOD_SITCanceladas")

        Assert.False(Membro(Of ToolStripMenuItem)(Tela, "btnComQuebras").Checked)
        Assert.Equal("ON", Campo(Tela, "Controle_btnSomenteQuebras"))
        Assert.Equal("OFF", Campo(Tela, "Controle_btnCOD_SITCanceladas"))
        Assert.Equal("ON", Campo(Tela, "Controle_btnCOD_SITValidadas"))
    End Sub

    <Fact>
    Public Sub SituacaoDoSAT_AlternaACadaClique()
        Dim Tela = TelaSemConexao("SAT")
        Dim Regular = Membro(Of ToolStripMenuItem)(Tela, "optSATRegular")
        Dim Antes As Boolean = Regular.Checked
        Clica(Tela, "optSATRegular")
        Assert.NotEqual(Antes, Regular.Checked)
        Clica(Tela, "optSATRegular")
        Assert.Equal(Antes, Regular.Checked)
    End Sub

    <Fact>
    Public Sub VeiculosUsados_BasesDeReferenciaVemDaCaixaEscolhida()
        Dim Tela = TelaSemConexao("55-NFe (Saída) ")
        Dim Argumentos As Object() = {"", "11222333000181", "2023", "5"}
        Chama(Tela, "MontaSelectVeiculosUsados", Argumentos)
        Assert.DoesNotContain("03518732006873", CStr(Argumentos(0)))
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

    ''' <summary>Binds the table to the screen's grid without showing the screen.</summary>
    Private Shared Sub Preenche(ByVal Tela As Form, ByVal Tabela As DataTable)
        Dim Dtg As DataGridView = Membro(Of DataGridView)(Tela, "dtg")
        Dtg.BindingContext = New BindingContext()
        Dtg.AllowUserToAddRows = False
        Dtg.DataSource = Tabela
    End Sub

    Private Shared Function Grade(ByVal Colunas() As String, ParamArray Linhas()() As Object) As DataTable
        Dim Tabela As New DataTable
        For Each Coluna In Colunas
            Tabela.Columns.Add(Coluna)
        Next
        For Each Linha In Linhas
            Tabela.Rows.Add(Linha)
        Next
        Return Tabela
    End Function

    <Fact>
    Public Sub DevolucaoSimplesNacional_CadaLinhaLevaASuaObservacao()
        Dim Tela = TelaSemConexao("55-NFe (Saída) ")
        Dim Colunas = {"NUM_DOC", "COD_PART", "DT_DOC", "R150_PART_NOME", "C170_COD_ITEM", "C170_DESCR_COMPL", "C170_CFOP", "C170_VL_BC_ICMS", "AliqCredICMSSimplesNac", "RegimeTributario",
                       "E113", "OrigemTela", "ValorICMSSimplesNac_XML", "BaseCalculo_XML", "ValorCredICMSSimplesNac", "Diferenca", "Observacao"}
        Preenche(Tela, Grade(Colunas,
                             New Object() {"1", "PART1", "2023-05-15", "CLIENTE 1", "P1", "PRODUTO 1", "5202", "100", "2", "1", "N", "", "0", "100", "2", "2", "Devolução parcial"},
                             New Object() {"2", "PART2", "2023-05-16", "CLIENTE 2", "P2", "PRODUTO 2", "5202", "200", "2", "1", "N", "", "0", "200", "4", "4", "Devolução total"}))

        Dim Linhas As DataTable = Nothing
        Using Visor As New FechaVisualizador(Sub(v) Linhas = CType(v.Controls.OfType(Of CrystalDecisions.Windows.Forms.CrystalReportViewer)().Single().Controls.OfType(Of DataGridView)().Single().DataSource, DataTable))
            Tela.RelDevolucaoSimplesNacional()
        End Using

        Assert.Equal({"Devolução parcial", "Devolução total"}, Linhas.Rows.Cast(Of DataRow).Select(Function(r) r("DescricaoEvento").ToString))
    End Sub

    <Theory>
    <InlineData(True, GetType(TorreNo.rpt_Diverge_CreditoOutorgado_Entradas))>
    <InlineData(False, GetType(TorreNo.rpt_Diverge_CreditoOutorgado))>
    Public Sub DivergenciaCreditoOutorgado_UsaOLayoutDoSentido(ByVal Entrada As Boolean, ByVal Layout As Type)
        Dim Tela = TelaSemConexao("55-NFe (Entrada) ")
        Preenche(Tela, Grade({"DT_DOC", "COD_MOD", "NUM_DOC", "ChaveAcessoNFE", "COD_ITEM", "Descricao", "ValorCadastro", "ValorE113", "Diferenca"},
                             New Object() {"2023-05-15", "55", "123", "35230500000000000000550010000001231000001230", "P1", "PRODUTO", "10", "8", "2"}))

        Dim Relatorio As CrystalDecisions.CrystalReports.Engine.ReportDocument = Nothing
        Using Visor As New FechaVisualizador(Sub(v) Relatorio = CType(v.rptDocument, CrystalDecisions.CrystalReports.Engine.ReportDocument))
            Try
                Tela.RelDivergenciaCredOutorgado(Entrada)
            Catch ex As NullReferenceException
                ' The Finally closes the screen's OleDb connection, which Mono cannot create.
            End Try
        End Using

        Assert.IsType(Layout, Relatorio)
    End Sub

    <Fact>
    Public Sub ImprimirICMSSTEstadual_GradeSemAsColunasOpcionais_AbreORelatorio()
        Dim Tela = TelaSemConexao("55-NFe (Entrada) ")
        Clica(Tela, "btnICMSSTEstadual")
        Preenche(Tela, Grade({"NUM_DOC", "COD_PART", "SER", "Atividade", "COD_MOD", "R150_PART_NOME", "DT_DOC", "C170_COD_ITEM", "C170_DESCR_COMPL", "C170_CFOP", "R200_COD_NCM", "C170_VL_OUT_DA"},
                             New Object() {"123", "PART1", "1", "Comércio", "55", "FORNECEDOR", "2023-05-15", "P1", "PRODUTO", "1403", "22021000", "0"}))

        Dim Relatorio As CrystalDecisions.CrystalReports.Engine.ReportDocument = Nothing
        Using Visor As New FechaVisualizador(Sub(v) Relatorio = CType(v.rptDocument, CrystalDecisions.CrystalReports.Engine.ReportDocument))
            Chama(Tela, "btnImprimir_Click", Nothing, EventArgs.Empty)
        End Using

        Assert.IsType(Of TorreNo.rpt_Diverge_XML_ICMS_ST)(Relatorio)
    End Sub

    <Fact>
    Public Sub ImprimirMapaResumo_TresLeiturasDoEquipamentoDaoPrimeiraEUltimaCRZ()
        Dim Tela = TelaSemConexao("ECF")
        Clica(Tela, "btnMapaResumo")
        Dim Grade As New DataTable
        For Each Coluna In {"DT_DOC", "ECF_FAB", "PDV", "CRZ", "COOCuponsPrimeiro", "COOCuponsUltimo", "Seq", "Endereco", "IE", "CodigoCidade", "nro", "InscricaoMunicipal", "Cidade"}
            Grade.Columns.Add(Coluna)
        Next
        For Each Coluna In {"GTFinalDia", "tDia", "t08", "t9", "t20", "t13", "t12", "t14", "t19", "t26", "t27", "tSUBST", "tISENTO", "tNTrib", "tCAN", "tDesconto", "tISS", "tContabil", "tDebitado_RJ"}
            Grade.Columns.Add(Coluna).DefaultValue = "0"
        Next
        For Dia As Integer = 2 To 4
            Dim Linha As DataRow = Grade.NewRow()
            Linha("DT_DOC") = Format(New Date(2023, 5, Dia), "dd/MM/yyyy")
            Linha("ECF_FAB") = "BE0001"
            Linha("PDV") = "1"
            Linha("CRZ") = "0001" & (18 + Dia).ToString()
            Grade.Rows.Add(Linha)
        Next
        Preenche(Tela, Grade)

        Dim Equipamentos As DataTable = Nothing
        Using Visor As New FechaVisualizador(Sub(v) Equipamentos = CType(GetType(CrystalDecisions.CrystalReports.Engine.ReportDocument).GetProperty("Tabelas", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(CType(v.rptDocument, CrystalDecisions.CrystalReports.Engine.ReportDocument).Subreports("rptECF_MapaResumoSUB")), List(Of DataTable))(0))
            Chama(Tela, "btnImprimir_Click", Nothing, EventArgs.Empty)
        End Using

        Assert.Equal("120/122", Equipamentos.Rows.Cast(Of DataRow).Single()("CRZ"))
    End Sub

    <Fact>
    Public Sub ImprimirEstorno_ValorDoCadastroEmBrancoNaoImpedeORelatorio()
        ' A product without a register value leaves VL_ICMS_CADPROD blank, as its sibling
        ' columns may be.
        Dim Tela = TelaSemConexao("55-NFe (Entrada) ")
        Clica(Tela, "btnSomenteDivergenciaEstorno")
        Preenche(Tela, Grade({"NUM_DOC", "COD_PART", "SER", "COD_MOD", "R150_PART_NOME", "DT_DOC", "C170_COD_ITEM", "C170_DESCR_COMPL", "C170_CST_ICMS", "AliquotaEfetivaUsadaNoCalculo", "VL_ICMS_CADPROD"},
                             New Object() {"123", "PART1", "1", "55", "FORNECEDOR", "10/05/2023", "P1", "PRODUTO", "000", "18", ""}))

        Dim Linhas As DataTable = Nothing
        Using Visor As New FechaVisualizador(Sub(v) Linhas = CType(GetType(CrystalDecisions.CrystalReports.Engine.ReportDocument).GetProperty("Tabelas", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(v.rptDocument), List(Of DataTable))(0))
            Chama(Tela, "btnImprimir_Click", Nothing, EventArgs.Empty)
        End Using

        Assert.Equal("123", Linhas.Rows.Cast(Of DataRow).Single()("NUM_DOC"))
    End Sub

End Class
