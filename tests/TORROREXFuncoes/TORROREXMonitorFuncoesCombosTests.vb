''' <summary>
''' The combos, grids and report SQL of TORROREXMonitorFuncoes: the fixed fiscal lists as the
''' forms read them (ComboItem text/value), the instalment, DI and ECF grids with their text
''' forms, and the SQL the divergence grids run.
''' </summary>
Public Class TORROREXMonitorFuncoesCombosTests

    Private Shared Function ComboNovo() As ComboBox
        Return New ComboBox With {.BindingContext = New BindingContext}
    End Function

    Private Shared Function Valores(ByVal Combo As ComboBox) As String()
        Return Combo.Items.Cast(Of ComboItem.ItemTextValue).Select(Function(i) i.getValue).ToArray
    End Function

    <Fact>
    Public Sub CriaComboUF_DaAsVinteESeteSiglasEmOrdemComBrancoOpcional()
        Dim Combo As ComboBox = ComboNovo()
        TORROREXMonitorFuncoes.CriaComboUF(Combo, False)
        Assert.Equal(27, Combo.Items.Count)
        Assert.Equal("AC", Valores(Combo)(0))
        Assert.Equal("TO", Valores(Combo)(26))
        Combo.SelectedValue = "SP"
        Assert.Equal("SP", Combo.Text)

        Dim ComBranco As ComboBox = ComboNovo()
        TORROREXMonitorFuncoes.CriaComboUF(ComBranco, True)
        Assert.Equal(28, ComBranco.Items.Count)
        Assert.Equal("", Valores(ComBranco)(0))
    End Sub

    <Fact>
    Public Sub CriaComboTributacaoPISCOFINS_SeparaDebitoCreditoETodos()
        Dim Debito As ComboBox = ComboNovo()
        TORROREXMonitorFuncoes.CriaComboTributacaoPIS(Nothing, Debito, Nothing, "D")
        Assert.Equal(New String() {"01", "02", "03", "04", "05", "06", "07", "08", "09", "49", "99"}, Valores(Debito))

        Dim Credito As ComboBox = ComboNovo()
        TORROREXMonitorFuncoes.CriaComboTributacaoCOFINS(Nothing, Credito, Nothing, "C")
        Assert.Equal("50", Valores(Credito)(0))
        Assert.DoesNotContain("01", Valores(Credito))
        Assert.Contains("98", Valores(Credito))
        Assert.Contains("99", Valores(Credito))

        Dim Todos As ComboBox = ComboNovo()
        TORROREXMonitorFuncoes.CriaComboTributacaoCOFINS(Nothing, Nothing, Todos, "T")
        Assert.Equal(33, Todos.Items.Count)
        ' The apuração screen matches the first two characters of each value and reads the text.
        Dim Item As ComboItem.ItemTextValue = DirectCast(Todos.Items(0), ComboItem.ItemTextValue)
        Assert.Equal("01", Item.getValue.Substring(0, 2))
        Assert.StartsWith("01 - ", Item.getText)
    End Sub

    <Fact>
    Public Sub CriaCombos_LigamAColunaDoGridAntesDoCombo()
        Dim Coluna As New DataGridViewComboBoxColumn
        Dim Combo As ComboBox = ComboNovo()
        TORROREXMonitorFuncoes.CriaComboOrigemMercadoria(Coluna, Combo)
        Assert.Equal(9, DirectCast(Coluna.DataSource, IList).Count)
        Assert.Equal("getValue", Coluna.ValueMember)
        Assert.Equal(0, Combo.Items.Count)

        TORROREXMonitorFuncoes.CriaComboTributacaoIPI(Nothing, Combo, Nothing)
        Assert.Contains("50", Valores(Combo))
        TORROREXMonitorFuncoes.CriaComboTributacaoICMS(Nothing, Combo)
        Assert.Contains("60", Valores(Combo))
        Assert.Contains("500", Valores(Combo))
    End Sub

    <Fact>
    Public Sub CriaComboFinalidadeEFrete_ValorEOCodigoDoTexto()
        Dim Finalidade As ComboBox = ComboNovo()
        TORROREXMonitorFuncoes.CriaComboFinalidadeNFE(Finalidade)
        Assert.Equal(New String() {"1", "2", "3", "4"}, Valores(Finalidade))
        Dim Frete As ComboBox = ComboNovo()
        TORROREXMonitorFuncoes.CriaComboIND_FRT(Frete)
        Assert.Equal(New String() {"0", "1", "2", "3", "4", "9"}, Valores(Frete))
        For Each Item As ComboItem.ItemTextValue In Frete.Items
            Assert.StartsWith(Item.getValue & " - ", Item.getText)
        Next
    End Sub

    Private Const XMLComDuplicatas As String =
        "<nfeProc xmlns=""http://www.portalfiscal.inf.br/nfe""><NFe><infNFe><cobr>" &
        "<fat><nFat>123</nFat></fat>" &
        "<dup><nDup>001</nDup><dVenc>2024-04-10</dVenc><vDup>1500.50</vDup></dup>" &
        "<dup><nDup>002</nDup><dVenc>2024-05-10</dVenc><vDup>1500.5</vDup></dup>" &
        "</cobr></infNFe></NFe></nfeProc>"

    <Fact>
    Public Sub FaturaExtrairDoXML_MontaUmBlocoDeTrintaCaracteresPorDuplicata()
        Dim Faturas As String = TORROREXMonitorFuncoes.FaturaExtrairDoXMLMontarString(XMLComDuplicatas)
        Assert.Equal("001     10/04/2024     1500,50" & "002     10/05/2024     1500,50", Faturas)
        Assert.Equal("", TORROREXMonitorFuncoes.FaturaExtrairDoXMLMontarString("<NFe><infNFe/></NFe>"))
        Assert.Equal("", TORROREXMonitorFuncoes.FaturaExtrairDoXMLMontarString("não é xml"))
    End Sub

    <Fact>
    Public Sub FaturaFormataGridEAjusta_VoltamAoMesmoTextoETrocamONumero()
        Dim Faturas As String = TORROREXMonitorFuncoes.FaturaExtrairDoXMLMontarString(XMLComDuplicatas)
        Dim Grid As New DataGridView With {.AllowUserToAddRows = True}
        TORROREXMonitorFuncoes.FaturaFormataDataGridFaturas(Grid, Faturas)
        Assert.Equal(3, Grid.Rows.Count)
        Assert.Equal("002", Grid.Rows(1).Cells("Numero").Value)
        Assert.Equal("10/05/2024", Grid.Rows(1).Cells("Vencimento").Value)
        Assert.Equal("1500,50", Grid.Rows(1).Cells("Valor").Value)

        Assert.Equal(Faturas, TORROREXMonitorFuncoes.FaturaAjustaParaStringPodendoTrocaNumeroFaturaNFE(Grid, "", ""))
        Dim Trocado As String = TORROREXMonitorFuncoes.FaturaAjustaParaStringPodendoTrocaNumeroFaturaNFE(Grid, "002", "9")
        Assert.Equal("9       10/05/2024     1500,50", Trocado.Substring(30))

        TORROREXMonitorFuncoes.FaturaFormataDataGridFaturas(Grid, "")
        Assert.Equal("", TORROREXMonitorFuncoes.FaturaAjustaParaStringPodendoTrocaNumeroFaturaNFE(Grid, "", ""))
    End Sub

    <Fact>
    Public Sub FormataDataGridDI_UmaLinhaPorAdicaoComOsDezCampos()
        Dim Dados As String = "2401234567;01/02/2024;Santos;SP;03/02/2024;EXP01;001;001;FAB01;0.00*" &
                              "2401234567;01/02/2024;Santos;SP;03/02/2024;EXP01;001;002;FAB02;12.50"
        Dim Grid As New DataGridView
        TORROREXMonitorFuncoes.FormataDataGridDI(Grid, Dados)
        Assert.Equal(2, Grid.Rows.Count)
        Assert.Equal(10, Grid.Columns.Count)
        Assert.Equal("002", Grid.Rows(1).Cells("nSeqAdic").Value)
        Assert.Equal("12.50", Grid.Rows(1).Cells("vDescDI").Value)
        TORROREXMonitorFuncoes.FormataDataGridDI(Grid, "")
        Assert.Equal(0, Grid.Rows.Count)
    End Sub

    <Fact>
    Public Sub FormataDataGridECFCupons_UmaLinhaPorCupomModeloECFCOO()
        Dim Grid As New DataGridView
        TORROREXMonitorFuncoes.FormataDataGridECFCupons(Grid, "2D, 001, 000123;2D, 002, 000456")
        Assert.Equal(2, Grid.Rows.Count)
        Assert.Equal("2D", Grid.Rows(0).Cells("Modelo").Value)
        Assert.Equal("002", Grid.Rows(1).Cells("NumeroECF").Value)
        Assert.Equal("000456", Grid.Rows(1).Cells("COO").Value)
    End Sub

    <Fact>
    Public Sub FormataDataGridEventos_DaCabecalhosEmPortuguesETornaSoLeitura()
        Dim Tabela As New DataTable
        Tabela.Columns.Add("tpEvento")
        Tabela.Columns.Add("xMotivo")
        Tabela.Rows.Add("110111", "Evento registrado")
        Dim Grid As New DataGridView With {.BindingContext = New BindingContext, .DataSource = Tabela}
        TORROREXMonitorFuncoes.FormataDataGridEventos(Grid)
        Assert.True(Grid.ReadOnly)
        Assert.Equal("Tipo Evento", Grid.Columns("tpEvento").HeaderText)
        Assert.Equal("Motivo", Grid.Columns("xMotivo").HeaderText)
    End Sub

    <Fact>
    Public Sub PopulaGridAnaliseICMSProprio_ChamaOProcedimentoComLiteraisDoFiltro()
        Dim SQL As String = TORROREXMonitorFuncoes.PopulaGridAnaliseICMSProprio("11222333000181", "2024", "03", "05", "31", Nothing, "SP", "", "0,50", "DT_DOC")
        Assert.StartsWith("EXEC PrTORROREXDivergNFEEntrada_AnaliseICMSProprio", SQL)
        Assert.Contains("@CaixaEntrada = '11222333000181'", SQL)
        Assert.Contains("@Mes = 3", SQL)
        Assert.Contains("@DataInicial = '20240305'", SQL)
        Assert.Contains("@DataFinal = '20240331'", SQL)
        Assert.Contains("@COD_MOD = ''", SQL)
        Assert.Contains("@DiferencasIgnorar = 0.50", SQL)
        Assert.Contains("@CampoData = 'DT_DOC'", SQL)
    End Sub

    <Fact>
    Public Sub PopulaGrids_AceitamDataCompletaEDobramAspas()
        Dim Uso As String = TORROREXMonitorFuncoes.PopulaGridInterestaduaisUso3_4("O'Caixa", "2024", "02", "01/02/2024", "29/02/2024", Nothing, "", "SP", Nothing, "S")
        Assert.Contains("@CaixaEntrada = 'O''Caixa'", Uso)
        Assert.Contains("@DataFinal = '20240229'", Uso)
        Assert.Contains("@ColunaResponsavel = 'S'", Uso)

        Dim ST As String = TORROREXMonitorFuncoes.PopulaGridValoresICMSST_DocumentosDeArrecadacao("btnGFE_ICMSSTvsXML", "123", "", "01/03/2024", "31/03/2024", True, "", "", "DataEntradaSaidaApuracao")
        Assert.Contains("@Relatorio = 'btnGFE_ICMSSTvsXML'", ST)
        Assert.Contains("@SomenteDivergencia = 'S'", ST)
        Assert.Contains("@IndAtiv = '1'", ST)
        Assert.Contains("@DataInicial = '20240301'", ST)

        Dim Devolucao As String = TORROREXMonitorFuncoes.PopulaGridDevolucaoNFEReferenciada("123", "e", New Date(2024, 3, 1), New Date(2024, 3, 31, 17, 0, 0))
        Assert.Contains("@TipoMovimento = 'E'", Devolucao)
        Assert.Contains("@DataFinal = '20240331'", Devolucao)
    End Sub

End Class
