''' <summary>
''' The document screens that frmMenu opens (NFC-e, NFCom, NF3e, CT-e, CF-e SAT): each opens with
''' the filters its refresh reads, and the rules of their period and series filters.
''' </summary>
Public Class TelasDocumentosTests

    Private Const Privado As Reflection.BindingFlags = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public

    Private Shared Function Controle(Of T)(ByVal Tela As Object, ByVal Nome As String) As T
        Return DirectCast(Tela.GetType().GetProperty(Nome, Privado).GetValue(Tela), T)
    End Function

    Private Shared Function Valor(ByVal Tela As Object, ByVal Nome As String) As Object
        Return Tela.GetType().GetField(Nome, Privado).GetValue(Tela)
    End Function

    <Fact>
    Public Sub NFC_AbreComMovimentoStatusEPeriodoDoMes()
        Using Tela As New RaldaTor.frmNFC
            Tela.Show()
            Application.DoEvents()
            Assert.Equal("Saída", Controle(Of ToolStripComboBox)(Tela, "cmbTipoMovimento").Text)
            Assert.Equal("4-Processadas pela SEFAZ", Controle(Of ToolStripComboBox)(Tela, "cmbStatus").Text)
            Assert.Contains("I-Números Inutilizados", Controle(Of ToolStripComboBox)(Tela, "cmbStatus").Items.Cast(Of String))
            Assert.Equal(New Date(Now.Year, Now.Month, 1), Controle(Of DateTimePicker)(Tela, "txtDe").Value.Date)
            Assert.Equal(Now.Date, Controle(Of DateTimePicker)(Tela, "txtAte").Value.Date)
        End Using
    End Sub

    <Fact>
    Public Sub SAT_AbreComOsStatusDoRelatorio()
        Using Tela As New RaldaTor.TORROREXMonitorClienteSAT
            Tela.Show()
            Application.DoEvents()
            Dim Status As ToolStripComboBox = Controle(Of ToolStripComboBox)(Tela, "cmbStatus")
            Assert.Equal(New String() {"4-Processadas pela SEFAZ", "7-Canceladas", "<todos os status>"}, Status.Items.Cast(Of String).ToArray)
            Assert.Equal(0, Status.SelectedIndex)
        End Using
    End Sub

    <Fact>
    Public Sub Periodo_DataInicialLevaAFinal()
        Using Tela As New RaldaTor.frmNFCom
            Controle(Of DateTimePicker)(Tela, "txtDe").Value = New Date(2024, 3, 15)
            Assert.Equal(New Date(2024, 3, 15), Controle(Of DateTimePicker)(Tela, "txtAte").Value.Date)
        End Using
    End Sub

    <Fact>
    Public Sub Serie_TodosNaoFiltraEOutraSerieFiltra()
        Using Tela As New RaldaTor.frmNF3e
            Dim Serie As ToolStripComboBox = Controle(Of ToolStripComboBox)(Tela, "cmbSerieFiltro")
            Serie.Items.AddRange(New Object() {"<todos>", "001"})
            Serie.SelectedIndex = 1
            Assert.Equal("001", Tela.SerieEspecifico)
            Serie.SelectedIndex = 0
            Assert.Equal("", Tela.SerieEspecifico)
        End Using
    End Sub

    <Fact>
    Public Sub NF3e_LimpaTelaEsvaziaOsCamposDaNotaAnterior()
        Using Tela As New RaldaTor.frmNF3e
            Dim Finalidade As ComboBox = Controle(Of ComboBox)(Tela, "cmbFinalidadeNF3e")
            Finalidade.Items.Add("Normal")
            Finalidade.SelectedIndex = 0
            Tela.GetType().GetMethod("LimpaTela", Privado).Invoke(Tela, New Object() {Nothing, EventArgs.Empty})
            Assert.Equal(-1, Finalidade.SelectedIndex)
        End Using
    End Sub

    <Fact>
    Public Sub CTE_CliqueNaGradeMostraOCTeDaLinha()
        Using Tela As New RaldaTor.frmCTE
            Tela.Show()
            Application.DoEvents()
            Dim Dados As New DataTable
            Dados.Columns.Add("NumeroCTE")
            Dados.Columns.Add("RazaoSocialEmitente")
            Dados.Columns.Add("ChaveAcessoCTE")
            Dados.Rows.Add("1234", "TRANSPORTES LTDA", "35240112345678000195570010000012341000012345")
            Dim Grade As DataGridView = Controle(Of DataGridView)(Tela, "DataGridView1")
            Grade.DataSource = Dados
            Application.DoEvents()
            Controle(Of TextBox)(Tela, "txtCFOP").Text = "5353"
            Tela.GetType().GetMethod("DataGridView1_CellClick", Privado).Invoke(Tela, New Object() {Grade, New DataGridViewCellEventArgs(0, 0)})
            Assert.Equal("1234", Controle(Of TextBox)(Tela, "txtNumeroCTE").Text)
            Assert.Equal("TRANSPORTES LTDA", Controle(Of TextBox)(Tela, "txtRazaoSocialEmitente").Text)
            Assert.Equal("35240112345678000195570010000012341000012345", Controle(Of TextBox)(Tela, "txtChaveAcessoCTE").Text)
            ' The summary grid has no CFOP column: the field of the note shown before is emptied.
            Assert.Equal("", Controle(Of TextBox)(Tela, "txtCFOP").Text)
        End Using
    End Sub

    <Fact>
    Public Sub Monitoramento_TelaSeMontaComAsCincoLuzesDaImageList()
        ' The screen holds OleDb fields, whose constructor throws under Mono: Form's constructor and its InitializeComponent alone.
        Dim Tela = CType(Runtime.Serialization.FormatterServices.GetUninitializedObject(GetType(RaldaTor.frmMonitoramento)), RaldaTor.frmMonitoramento)
        GetType(Form).GetConstructor(Type.EmptyTypes).Invoke(Tela, Nothing)
        GetType(RaldaTor.frmMonitoramento).GetMethod("InitializeComponent", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Tela, Nothing)
        Dim Luzes = CType(GetType(RaldaTor.frmMonitoramento).GetProperty("ImageList1", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(Tela), ImageList)
        Assert.Equal({"ico-ball-red.png", "ico-ball-yel.png", "ico-ball-green.png", "ico-ball-blue.png", "ico-ball-orange.png"}, Luzes.Images.Keys.Cast(Of String).ToArray)
        Tela.Dispose()
    End Sub

    <Fact>
    Public Sub Monitoramento_SATSemTempoDecorridoFicaVerde()
        ' A device that never reported comes with a null elapsed time.
        Dim Tela = CType(Runtime.Serialization.FormatterServices.GetUninitializedObject(GetType(RaldaTor.frmMonitoramento)), RaldaTor.frmMonitoramento)
        GetType(Form).GetConstructor(Type.EmptyTypes).Invoke(Tela, Nothing)
        GetType(RaldaTor.frmMonitoramento).GetMethod("InitializeComponent", Privado).Invoke(Tela, Nothing)
        Dim Equipamentos As New DataTable
        Equipamentos.Columns.Add("Equipamento")
        Equipamentos.Columns.Add("UltimaDataHora")
        Equipamentos.Columns.Add("TempoDecorrido", GetType(Integer))
        Equipamentos.Columns.Add("CorEquipamento")
        Equipamentos.Rows.Add("900001234", "", DBNull.Value, "")
        Dim Grade As DataGridView = Controle(Of DataGridView)(Tela, "DataGridView2")
        Grade.BindingContext = New BindingContext
        Grade.DataSource = Equipamentos
        GetType(RaldaTor.frmMonitoramento).GetMethod("FormataGridEquipamentos", Privado).Invoke(Tela, New Object() {"S"})
        Assert.Equal(Color.Green, Grade.Rows(0).Cells("UltimaDataHora").Style.ForeColor)
        Tela.Dispose()
    End Sub

    <Fact>
    Public Sub VisaoNFC_DuploCliqueNaColunaDoPDVNoGraficoNaoAbreDia()
        ' The screen holds OleDb fields, whose constructor throws under Mono, as frmMonitoramento's above.
        Dim Tela = CType(Runtime.Serialization.FormatterServices.GetUninitializedObject(GetType(RaldaTor.frmMonitorCentralNFCVisaoSit)), RaldaTor.frmMonitorCentralNFCVisaoSit)
        GetType(Form).GetConstructor(Type.EmptyTypes).Invoke(Tela, Nothing)
        Tela.GetType().GetMethod("InitializeComponent", Privado).Invoke(Tela, Nothing)
        ' The procedure's two result sets: the day detail, then the chart (CaixaEntrada, Serie, CodigoLocal, d1 ... d31).
        Dim Dados As New DataSet
        Dados.Tables.Add("Tabela")
        Dim Grafico As DataTable = Dados.Tables.Add("Tabela1")
        For Each Coluna As String In {"CaixaEntrada", "Serie", "CodigoLocal"}
            Grafico.Columns.Add(Coluna)
        Next
        For Dia As Integer = 1 To 31
            Grafico.Columns.Add("d" & Dia)
        Next
        Grafico.Rows.Add("12345678000195", "1", "PDV01")
        Tela.GetType().GetField("Dataset", Privado).SetValue(Tela, Dados)
        Dim Competencia As DateTimePicker = Controle(Of DateTimePicker)(Tela, "txtCompetencia")
        Competencia.Value = New Date(2024, 3, 1)
        ' The picker gives its Text, which the chart view reads, once its handle exists.
        Assert.NotEqual(IntPtr.Zero, Competencia.Handle)
        Dim Grade As DataGridView = Controle(Of DataGridView)(Tela, "DataGridView1")
        Grade.BindingContext = New BindingContext
        Dim Filtros As ToolStripComboBox = Controle(Of ToolStripComboBox)(Tela, "cmbFiltros")
        Filtros.Items.Add("<grafico>")
        Filtros.SelectedIndex = 0
        Assert.Equal("CodigoLocal", Grade.Columns(2).Name)
        Tela.GetType().GetMethod("DataGridView1_CellDoubleClick", Privado).Invoke(Tela, New Object() {Grade, New DataGridViewCellEventArgs(2, 0)})
        Tela.Dispose()
    End Sub

    <Fact>
    Public Sub NFCom_GradeDeItensMostraDescricaoEIndicadorSimples()
        ' As the screen's click on a note: the item grid's columns, the items bound, then its layout.
        Dim Nota = CType(Runtime.Serialization.FormatterServices.GetUninitializedObject(GetType(RaldaTor.ArquivoNFCom)), RaldaTor.ArquivoNFCom)
        Using Tela As New RaldaTor.frmNFCom
            Dim Grade As DataGridView = Controle(Of DataGridView)(Tela, "DataGridItens")
            Grade.AutoGenerateColumns = False
            Grade.BindingContext = New BindingContext
            Nota.CriaColunasDataGridItens(Grade)
            Dim Itens As New DataTable("TabItens")
            Itens.Columns.Add("Descricao")
            Itens.Columns.Add("indSN")
            Itens.Rows.Add("PLANO INTERNET 100MB", "1")
            Grade.DataSource = Itens
            Tela.GetType().GetMethod("FormataDataGridItens", Privado).Invoke(Tela, Nothing)
            Assert.Equal("PLANO INTERNET 100MB", Grade.Rows(0).Cells("Descricao").Value)
            Assert.Equal("1", Grade.Rows(0).Cells("indSN").Value)
        End Using
    End Sub

End Class
