''' <summary>
''' The register screens that the main menu opens for F700, 1925 and 1300/1700, without a
''' database: what the panel hands to its data class, and the rules Salvar checks first.
''' </summary>
Public Class TelasRegistrosTests

    Public Sub New()
        ' The program runs in the Brazilian locale (decimal comma, day-first dates).
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("pt-BR")
    End Sub

    Private Shared Function Abre(Of T As {Form, New})(ByVal Tela As T) As T
        Tela.Show()
        Application.DoEvents()
        Return Tela
    End Function

    Private Shared Function Controle(Of C As Control)(ByVal Tela As Form, ByVal Nome As String) As C
        Return CType(Tela.Controls.Find(Nome, True).Single, C)
    End Function

    Private Shared Function Botao(ByVal Tela As Form, ByVal Nome As String) As ToolStripButton
        Return CType(Controle(Of ToolStrip)(Tela, "ts").Items(Nome), ToolStripButton)
    End Function

    Private Shared Function Chama(ByVal Tela As Form, ByVal Metodo As String, ParamArray Argumentos As Object()) As Object
        Return Tela.GetType.GetMethod(Metodo, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Static Or Reflection.BindingFlags.NonPublic).Invoke(Tela, Argumentos)
    End Function

    ''' <summary>A data class made without its OleDb fields (Mono has no OLE DB).</summary>
    Private Shared Function SemBanco(Of T)() As T
        Return CType(Runtime.Serialization.FormatterServices.GetUninitializedObject(GetType(T)), T)
    End Function

    <Fact>
    Public Sub F700_Novo_EntregaAoRegistroOsCodigosDosCombosEOCNPJSoComDigitos()
        Dim Tela As TorreNo.frmF700 = Abre(New TorreNo.frmF700 With {.CaixaEntrada = "12345678000195"})
        Try
            Botao(Tela, "btnNovo").PerformClick()
            Assert.True(Controle(Of GroupBox)(Tela, "gp").Enabled)
            Controle(Of DateTimePicker)(Tela, "dtpCompetencia").Value = New Date(2023, 7, 1)
            Controle(Of ComboBox)(Tela, "cmbIND_ORI_DED").SelectedIndex = 4
            Controle(Of ComboBox)(Tela, "cmbIND_NAT_DED").SelectedIndex = 1
            Controle(Of TextBox)(Tela, "txtCNPJ").Text = "11.222.333/0001-81"
            Controle(Of TextBox)(Tela, "txtVL_DED_PIS").Text = "150,25"

            Dim Registro As TorreNo.F700 = CType(Chama(Tela, "PreencheRegistro", SemBanco(Of TorreNo.F700)()), TorreNo.F700)
            Assert.Equal({"99", "1", "11222333000181", "2023", "07", "150,25"}, {Registro.IND_ORI_DED, Registro.IND_NAT_DED, Registro.CNPJ, Registro.ANO, Registro.MES, Registro.VL_DED_PIS})
        Finally
            Tela.Close()
        End Try
    End Sub

    ''' <summary>On the history server with a chosen year, F150 opens on January of that year.</summary>
    <Fact>
    Public Sub F150_ServidorHistorico_AbreEmJaneiroDoExercicio()
        Dim Tela As TorreNo.frmF150 = Abre(New TorreNo.frmF150 With {.CaixaEntrada = "12345678000195", .MySettingsEstaServidorHistorico = "S", .MySettingsExercicioEscolhido = "2020"})
        Try
            Assert.Equal(New Date(2020, 1, 1), Controle(Of DateTimePicker)(Tela, "dtpCompetencia").Value.Date)
        Finally
            Tela.Close()
        End Try
    End Sub

    <Fact>
    Public Sub F700_Salvar_PedeDeducaoECNPJCompleto()
        Dim Tela As TorreNo.frmF700 = Abre(New TorreNo.frmF700 With {.CaixaEntrada = "12345678000195"})
        Try
            Botao(Tela, "btnNovo").PerformClick()
            Controle(Of ComboBox)(Tela, "cmbIND_ORI_DED").SelectedIndex = 0
            Controle(Of ComboBox)(Tela, "cmbIND_NAT_DED").SelectedIndex = 0
            Controle(Of TextBox)(Tela, "txtCNPJ").Text = "1122233300018"
            Assert.Equal("Informe o Valor a Deduzir de PIS/PASEP ou de COFINS!", Chama(Tela, "Consistencias"))
            Controle(Of TextBox)(Tela, "txtVL_DED_COFINS").Text = "10,00"
            Assert.Equal("CNPJ Inválido!", Chama(Tela, "Consistencias"))
            Controle(Of TextBox)(Tela, "txtCNPJ").Text = "11222333000181"
            Assert.Equal("", Chama(Tela, "Consistencias"))
        Finally
            Tela.Close()
        End Try
    End Sub

    <Fact>
    Public Sub R1925_RegistroCobreOMesInteiroDaCompetencia()
        Dim Tela As TorreNo.frmR1925 = Abre(New TorreNo.frmR1925 With {.CaixaEntrada = "12345678000195"})
        Try
            Botao(Tela, "btnNovo").PerformClick()
            Controle(Of DateTimePicker)(Tela, "dtpCompetencia").Value = New Date(2024, 2, 15)
            Controle(Of ComboBox)(Tela, "cmbIND_APUR_ICMS").SelectedIndex = 1
            Controle(Of TextBox)(Tela, "txtCOD_INF_ADIC").Text = "sp000001"

            Dim Registro As TorreNo.R1925 = CType(Chama(Tela, "PreencheRegistro", SemBanco(Of TorreNo.R1925)()), TorreNo.R1925)
            Assert.Equal({"01/02/2024", "29/02/2024", "2024", "02", "2", "SP000001"}, {Registro.DT_INI, Registro.DT_FIN, Registro.ANO, Registro.MES, Registro.IND_APUR_ICMS, Registro.COD_INF_ADIC})
        Finally
            Tela.Close()
        End Try
    End Sub

    <Fact>
    Public Sub R1925_Salvar_PedeCodigoDeOitoCaracteresEValor()
        Dim Tela As TorreNo.frmR1925 = Abre(New TorreNo.frmR1925)
        Try
            Botao(Tela, "btnNovo").PerformClick()
            Controle(Of ComboBox)(Tela, "cmbIND_APUR_ICMS").SelectedIndex = 0
            Controle(Of TextBox)(Tela, "txtCOD_INF_ADIC").Text = "SP00001"
            Assert.Equal("O Código da Informação Adicional Deve Ter 8 Caracteres!", Chama(Tela, "Consistencias"))
            Controle(Of TextBox)(Tela, "txtCOD_INF_ADIC").Text = "SP000001"
            Assert.Equal("Informe o Valor da Informação Adicional!", Chama(Tela, "Consistencias"))
        Finally
            Tela.Close()
        End Try
    End Sub

    <Fact>
    Public Sub R1300F_SaldoEhORetidoMenosOUsadoENaTabelaDoMenu()
        Dim Tela As TorreNo.frmR1300F = Abre(New TorreNo.frmR1300F With {.Tabela = "R1700F", .CaixaEntrada = "12345678000195"})
        Try
            Botao(Tela, "btnNovo").PerformClick()
            Controle(Of ComboBox)(Tela, "cmbIND_NAT_RET").SelectedIndex = 2
            Controle(Of TextBox)(Tela, "txtPR_REC_RET").Text = "03/2024"
            Controle(Of TextBox)(Tela, "txtVL_RET_APU").Text = "1000"
            Controle(Of TextBox)(Tela, "txtVL_RET_DED").Text = "250,5"
            Controle(Of TextBox)(Tela, "txtVL_RET_PER").Text = "100"
            Dim Campo As TextBox = Controle(Of TextBox)(Tela, "txtVL_RET_DCOMP")
            Campo.Text = "49,5"
            Chama(Tela, "FormataValores_LostFocus", Campo, EventArgs.Empty)
            Assert.Equal("600,00", Controle(Of TextBox)(Tela, "txtSLD_RET").Text)

            Dim Registro As TorreNo.R1300F = CType(Chama(Tela, "PreencheRegistro", SemBanco(Of TorreNo.R1300F)()), TorreNo.R1300F)
            Assert.Equal("R1700F", Registro.Tabela)
            Assert.Equal("03", Registro.Ind_Nat_Ret)
            Assert.Equal("032024", Registro.Pr_Rec_ret)
            Assert.Equal(600D, Registro.Sld_ret)
        Finally
            Tela.Close()
        End Try
    End Sub

    <Fact>
    Public Sub R1300F_Salvar_RecusaPeriodoInvalidoEUsoMaiorQueARetencao()
        Dim Tela As TorreNo.frmR1300F = Abre(New TorreNo.frmR1300F With {.Tabela = "R1300F"})
        Try
            Botao(Tela, "btnNovo").PerformClick()
            Controle(Of ComboBox)(Tela, "cmbIND_NAT_RET").SelectedIndex = 0
            Controle(Of TextBox)(Tela, "txtPR_REC_RET").Text = "13/2024"
            Controle(Of TextBox)(Tela, "txtVL_RET_APU").Text = "100,00"
            Assert.Equal("Informe o Período do Recebimento e da Retenção (MM/AAAA)!", Chama(Tela, "Consistencias"))
            Controle(Of TextBox)(Tela, "txtPR_REC_RET").Text = "12/2024"
            Controle(Of TextBox)(Tela, "txtVL_RET_DED").Text = "100,01"
            Chama(Tela, "CalculaSaldo")
            Assert.Equal("Os Valores Utilizados Superam o Valor Total da Retenção!", Chama(Tela, "Consistencias"))
        Finally
            Tela.Close()
        End Try
    End Sub

    <Fact>
    Public Sub R1926_CodigosDasTabelasDeObrigacaoEDeOrigemDoProcesso()
        Dim Tela As TorreNo.frmR1926 = Abre(New TorreNo.frmR1926 With {.CaixaEntrada = "12345678000195"})
        Try
            Botao(Tela, "btnNovo").PerformClick()
            Controle(Of ComboBox)(Tela, "cmbIND_APUR_ICMS").SelectedIndex = 2
            Dim Obrigacao As ComboBox = Controle(Of ComboBox)(Tela, "cmbCOD_OR")
            Obrigacao.SelectedIndex = Obrigacao.FindString("090 - ")
            Controle(Of TextBox)(Tela, "txtVL_OR").Text = "80,00"
            Controle(Of TextBox)(Tela, "txtCOD_REC").Text = "0462"
            Controle(Of TextBox)(Tela, "txtNUM_PROC").Text = "123"
            Assert.Equal("Informe a Origem do Processo!", Chama(Tela, "Consistencias"))
            Dim Origem As ComboBox = Controle(Of ComboBox)(Tela, "cmbIND_PROC")
            Origem.SelectedIndex = Origem.FindString("1 - ")
            Assert.Equal("", Chama(Tela, "Consistencias"))

            Dim Registro As TorreNo.R1926 = CType(Chama(Tela, "PreencheRegistro", SemBanco(Of TorreNo.R1926)()), TorreNo.R1926)
            Assert.Equal({"3", "090", "1", "123", "0462"}, {Registro.IND_APUR_ICMS, Registro.COD_OR, Registro.IND_PROC, Registro.NUM_PROC, Registro.COD_REC})
        Finally
            Tela.Close()
        End Try
    End Sub

    <Fact>
    Public Sub F800_PeriodoDoCreditoECNPJDaSucedidaSoComDigitos()
        Dim Tela As TorreNo.frmF800 = Abre(New TorreNo.frmF800 With {.CaixaEntrada = "12345678000195"})
        Try
            Botao(Tela, "btnNovo").PerformClick()
            Controle(Of ComboBox)(Tela, "cmbIND_NAT_EVEN").SelectedIndex = 3
            Controle(Of TextBox)(Tela, "txtCNPJ_SUCED").Text = "11.222.333/0001-81"
            Controle(Of TextBox)(Tela, "txtPA_CONT_CRED").Text = "00/2023"
            Dim Credito As ComboBox = Controle(Of ComboBox)(Tela, "cmbCOD_CRED")
            Credito.SelectedIndex = 1
            Controle(Of TextBox)(Tela, "txtVL_CRED_PIS").Text = "10,00"
            Assert.Equal("Informe o Período de Apuração do Crédito (MM/AAAA)!", Chama(Tela, "Consistencias"))
            Controle(Of TextBox)(Tela, "txtPA_CONT_CRED").Text = "11/2023"
            Assert.Equal("", Chama(Tela, "Consistencias"))

            Dim Registro As TorreNo.F800 = CType(Chama(Tela, "PreencheRegistro", SemBanco(Of TorreNo.F800)()), TorreNo.F800)
            Assert.Equal({"04", "11222333000181", "112023", Mid(Credito.Text, 1, 3)}, {Registro.IND_NAT_EVEN, Registro.CNPJ_SUCED, Registro.PA_CONT_CRED, Registro.COD_CRED})
            Assert.Equal(3, Registro.COD_CRED.Length)
        Finally
            Tela.Close()
        End Try
    End Sub

    <Fact>
    Public Sub R1400_EntradaManualPedeMunicipioIBGEEDuploCliqueAlternaANota()
        Dim Tela As TorreNo.frmR1400 = Abre(New TorreNo.frmR1400 With {.CaixaEntrada = "12345678000195", .Origem = "T", .UF = "SP"})
        Try
            Botao(Tela, "btnNovo").PerformClick()
            Controle(Of TextBox)(Tela, "txtCOD_ITEM_IPM").Text = "spdipam11"
            Controle(Of TextBox)(Tela, "txtMUN").Text = "355030"
            Controle(Of TextBox)(Tela, "txtVALOR").Text = "1.500,00"
            Assert.Equal("O Código do Município Deve Ter os 7 Dígitos do IBGE!", Chama(Tela, "Consistencias"))
            Controle(Of TextBox)(Tela, "txtMUN").Text = "3550308"
            Assert.Equal("", Chama(Tela, "Consistencias"))

            Dim Registro As TorreNo.R1400 = CType(Chama(Tela, "PreencheRegistro", SemBanco(Of TorreNo.R1400)()), TorreNo.R1400)
            Assert.Equal({"SPDIPAM11", "3550308", "1.500,00", "SP"}, {Registro.COD_ITEM_IPM, Registro.MUN, Registro.VALOR, Registro.UF})
            Assert.Equal({"S", "N", "S"}, {Chama(Tela, "AlternaExclusao", "N"), Chama(Tela, "AlternaExclusao", "s"), Chama(Tela, "AlternaExclusao", "")})
        Finally
            Tela.Close()
        End Try
    End Sub

    <Fact>
    Public Sub BlocoK_ImportacaoCSV_CabecalhoDaNomeAsColunasEGanhaInconsitImp()
        Dim Tela As TorreNo.frmBlocoK = Abre(New TorreNo.frmBlocoK With {.CaixaEntrada = "12345678000195"})
        Try
            Assert.Equal("K200", CType(Controle(Of ToolStrip)(Tela, "ts").Items("cmbRegistro"), ToolStripComboBox).Text)
            Assert.False(Botao(Tela, "btnGravar").Enabled)

            Dim Tabela As DataTable = CType(Chama(Tela, "LeCSV", New Object() {New String() {"Ano;Mes;COD_ITEM;DT_EST;QTD;IND_EST;COD_PART", "", """2024"";03;P1;31/03/2024;10,5;0;", "2024;03;P2"}}), DataTable)
            Assert.Equal({"Ano", "Mes", "COD_ITEM", "DT_EST", "QTD", "IND_EST", "COD_PART", "InconsitImp"}, Tabela.Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName).ToArray)
            Assert.Equal(2, Tabela.Rows.Count)
            Assert.Equal({"2024", "10,5", ""}, {Tabela.Rows(0)("Ano"), Tabela.Rows(0)("QTD"), Tabela.Rows(0)("COD_PART")})
            Assert.Equal("P2", Tabela.Rows(1)("COD_ITEM"))
            Assert.True(IsDBNull(Tabela.Rows(1)("DT_EST")))
        Finally
            Tela.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Observacoes_NovoPedeCodigoEDescricaoEOCodigoCarregadoNaoMuda()
        Dim Tela As TorreNo.frmObservacoes = Abre(New TorreNo.frmObservacoes)
        Try
            Botao(Tela, "btnNovo").PerformClick()
            Dim Codigo As TextBox = Controle(Of TextBox)(Tela, "txtCOD_OBS")
            Assert.True(Codigo.Enabled)
            Assert.Equal("Informe o Código da Observação!", Chama(Tela, "Consistencias"))
            Codigo.Text = "980001"
            Assert.Equal("Informe a Descrição da Observação!", Chama(Tela, "Consistencias"))

            Dim Grade As DataGridView = Controle(Of DataGridView)(Tela, "dtg")
            Dim Dados As New DataTable
            Dados.Columns.Add("COD_OBS") : Dados.Columns.Add("TXT")
            Dados.Rows.Add("OBS01 ", "Texto da observação")
            Grade.DataSource = Dados
            Application.DoEvents()
            Chama(Tela, "dtg_CellEnter", Grade, New DataGridViewCellEventArgs(0, 0))
            Assert.Equal({"OBS01", "Texto da observação", "A"}, {Codigo.Text, Controle(Of TextBox)(Tela, "txtTXT").Text, Tela.Acao})
            Assert.False(Codigo.Enabled)
            Assert.Equal("", Chama(Tela, "Consistencias"))
        Finally
            Tela.Close()
        End Try
    End Sub

    ''' <summary>
    ''' The Bloco K checks that frmBlocoK's Validar runs, on a BlocoK made without its OleDb fields
    ''' (Mono has no OLE DB): the row rules run in full, and the database step that follows them
    ''' stops at the missing connection.
    ''' </summary>
    Private Shared Function BlocoKSemBanco() As TorreNo.BlocoK
        Dim K As TorreNo.BlocoK = SemBanco(Of TorreNo.BlocoK)()
        GetType(TorreNo.BlocoK).GetField("DataSet", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).SetValue(K, New DataSet)
        Return K
    End Function

    ''' <summary>A grid as frmBlocoK's Importar fills it: the columns given, then InconsitImp.</summary>
    Private Shared Function GradeBlocoK(ByVal Colunas As String(), ParamArray Linhas As String()()) As DataGridView
        Dim Tabela As New DataTable
        For Each Coluna As String In Colunas
            Tabela.Columns.Add(Coluna)
        Next
        Tabela.Columns.Add("InconsitImp")
        For Each Linha As String() In Linhas
            Tabela.Rows.Add(Linha.Cast(Of Object).ToArray)
        Next
        Dim Grade As New DataGridView With {.AllowUserToAddRows = False, .BindingContext = New BindingContext()}
        Grade.DataSource = Tabela
        Return Grade
    End Function

    <Fact>
    Public Sub BlocoK_K200_DataDeEstoqueQueNaoEhDataEhApontadaNaLinha()
        Dim Grade As DataGridView = GradeBlocoK({"Ano", "Mes", "COD_ITEM", "DT_EST", "QTD", "IND_EST", "COD_PART"},
                                                {"2024", "03", "P1", "", "10", "0", ""})
        Assert.Throws(Of NullReferenceException)(Sub() BlocoKSemBanco().ValidaImportacaoK200(Grade, "03", "2024", New ToolStripProgressBar, "S"))
        Assert.Equal("Conteúdo em [DT_EST] Inválido", Grade.Rows(0).Cells("InconsitImp").Value)
    End Sub

    <Fact>
    Public Sub BlocoK_K230_OrdemAbertaPassaEDataFinalQueNaoEhDataEhApontada()
        ' An order still open (no DT_FIN_OP) with a valid start, and one whose end is not a date.
        Dim Grade As DataGridView = GradeBlocoK({"Ano", "Mes", "DT_INI_OP", "DT_FIN_OP", "COD_DOC_OP", "COD_ITEM", "QTD_ENC"},
                                                {"2024", "03", "10/03/2024", "", "OP1", "P1", "10"},
                                                {"2024", "03", "10/03/2024", "xyz", "OP2", "P2", "10"})
        Assert.Throws(Of NullReferenceException)(Sub() BlocoKSemBanco().ValidaImportacaoK230(Grade, "03", "2024", New ToolStripProgressBar, "S"))
        Assert.Equal("", Grade.Rows(0).Cells("InconsitImp").Value)
        Assert.Equal("Conteúdo em [DT_FIN_OP] Inválido", Grade.Rows(1).Cells("InconsitImp").Value)
    End Sub

    <Fact>
    Public Sub BlocoK_K280_CorrecaoSoPositivaPassaNasRegrasDaLinha()
        Dim Grade As DataGridView = GradeBlocoK({"Ano", "Mes", "DT_EST", "COD_ITEM", "QTD_COR_POS", "QTD_COR_NEG", "IND_EST", "COD_PART"},
                                                {"2024", "03", "29/02/2024", "P1", "5", "0", "0", ""})
        Assert.Throws(Of NullReferenceException)(Sub() BlocoKSemBanco().ValidaImportacaoK280(Grade, "03", "2024", New ToolStripProgressBar, "S"))
        Assert.Equal("", Grade.Rows(0).Cells("InconsitImp").Value)
    End Sub

End Class
