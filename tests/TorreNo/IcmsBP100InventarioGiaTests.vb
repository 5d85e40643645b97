''' <summary>
''' TorreNo, group ICMS-B (second round): the CPRB calculation (P100/P200), the inventory
''' adjustments and runs, the GIA files of SP, RJ and MG, and the CONTMATIC file of frmIntFisc.
''' </summary>
Public Class IcmsBP100InventarioGiaTests

    <Fact>
    Public Sub P100_CalculoDaContribuicaoEDaP200()
        ' Activity revenue 1.000,00 less exclusions 200,00 at 2,5%: base 800,00, contribution
        ' 20,00; P200 due = 20,00 - 5,00 reductions + 1,00 additions.
        Dim Base As Double = TorreNo.P100.BaseCalculo(1000, 200)
        Dim Contribuicao As Double = TorreNo.P100.ContribuicaoApurada(Base, 2.5)
        Assert.Equal(800.0, Base)
        Assert.Equal(20.0, Contribuicao)
        Assert.Equal(16.0, TorreNo.P100.ContribuicaoDevida(Contribuicao, 5, 1))
        Assert.Equal(0.33, TorreNo.P100.ContribuicaoApurada(13.33, 2.5))
    End Sub

    <Fact>
    Public Sub P100_ComboDeAtividadesTemBrancoTotalECodigosSemRepetir()
        Dim Combo As New ToolStripComboBox
        Combo.Items.AddRange(New Object() {"", "<total>", "12345678"})
        Combo.SelectedItem = "12345678"
        TorreNo.P100.PreencheAtividades(Combo, {"12345678", "87654321", "12345678", " "})
        Assert.Equal(New Object() {"", "<total>", "12345678", "87654321"}, Combo.Items.Cast(Of Object).ToArray)
        Assert.Equal("12345678", Combo.Text)
    End Sub

    <Fact>
    Public Sub Inventario_SalvarAjusteChegaAoBanco()
        ' No database here: the adjustment reaches the connection, which Mono cannot open.
        Using Respostas As New RespostasMensagens(DialogResult.OK)
            Assert.False(New TorreNo.RFDInvCalculo().SalvarAjuste("12345678000199", "2024", "03", "", "P1", "2,500", "10,00", "", "S", "A"))
            Assert.Equal(New NotImplementedException("OleDb is not implemented.").Message, Assert.Single(Respostas.Mensagens))
        End Using
    End Sub

    <Fact>
    Public Sub Inventario_TrocarOMesDesligaEditarExcluirESalvarEEsqueceOAjuste()
        Using Tela As New TorreNo.frmRFDInvAjustes
            Dim Membros = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public
            Dim Botao = Function(Nome As String) CType(GetType(TorreNo.frmRFDInvAjustes).GetProperty(Nome, Membros).GetValue(Tela), ToolStripButton)
            Dim Sequencial = GetType(TorreNo.frmRFDInvAjustes).GetField("Sequencial", Membros)
            Dim Competencia = CType(GetType(TorreNo.frmRFDInvAjustes).GetProperty("txtCompetencia", Membros).GetValue(Tela), DateTimePicker)
            Competencia.Value = New Date(2024, 3, 1)
            Sequencial.SetValue(Tela, "7")
            Botao("btnEditar").Enabled = True
            Botao("btnExcluir").Enabled = True
            Botao("btnSalvar").Enabled = True
            Competencia.Value = New Date(2024, 4, 1)
            Assert.False(Botao("btnEditar").Enabled)
            Assert.False(Botao("btnExcluir").Enabled)
            Assert.False(Botao("btnSalvar").Enabled)
            Assert.Equal("", CStr(Sequencial.GetValue(Tela)))
        End Using
    End Sub

    <Theory>
    <InlineData("<todos>", "<todos>", "")>
    <InlineData("Existentes no Cadastro", "Entradas", " AND EXISTS (SELECT 1 FROM Produtos p WITH (NOLOCK) WHERE p.Produto = a.COD_ITEM) AND a.TipoLanc = 'E'")>
    <InlineData("Inexistentes no Cadastro", "Saidas", " AND NOT EXISTS (SELECT 1 FROM Produtos p WITH (NOLOCK) WHERE p.Produto = a.COD_ITEM) AND a.TipoLanc = 'S'")>
    Public Sub Inventario_FiltroDosAjustes(ByVal Produtos As String, ByVal Operacao As String, ByVal Filtro As String)
        Assert.Equal(Filtro, TorreNo.RFDInvCalculo.FiltroAjustes(Produtos, Operacao))
    End Sub

    <Fact>
    Public Sub Inventario_SoCalculoFechadoOuComH010BloqueiaAjustes()
        Assert.True(TorreNo.RFDInvCalculo.StatusFechado("F"))
        Assert.True(TorreNo.RFDInvCalculo.StatusFechado("H"))
        Assert.False(TorreNo.RFDInvCalculo.StatusFechado("E"))
        Assert.False(TorreNo.RFDInvCalculo.StatusFechado(""))
    End Sub

    Private Shared Function Tabela(ByVal ParamArray Colunas() As String) As DataTable
        Dim T As New DataTable
        For Each Coluna As String In Colunas
            T.Columns.Add(Coluna, If(Coluna.StartsWith("Valor") Or Coluna.StartsWith("Base") Or Coluna = "Imposto", GetType(Decimal), GetType(String)))
        Next
        Return T
    End Function

    ''' <summary>
    ''' The GIA code tables (adjustment codes, SP municipalities) hold no connection; the DataSet's
    ''' constructor makes OleDb fields, which Mono cannot create, so it is skipped.
    ''' </summary>
    Private Shared Function Tabelas() As TorreNo.TORROREXGia
        Return CType(Runtime.Serialization.FormatterServices.GetUninitializedObject(GetType(TorreNo.TORROREXGia)), TorreNo.TORROREXGia)
    End Function

    <Fact>
    Public Sub GiaSP_ArquivoComCfopInterestadualOcorrenciaEDipam()
        Dim Dados As New DataSet
        Dim CFOPs = Tabela("Registro", "CFOP", "ValorContabil", "BaseCalculo", "Imposto")
        CFOPs.Rows.Add("10", "6102", 1000.5D, 1000.5D, 120.06D)
        CFOPs.Rows.Add("10", "5102", 10D, 10D, 1.8D)
        Dim Inter = Tabela("Registro", "CFOP", "UF", "ValorContabil1")
        Inter.Rows.Add("14", "6102", "12", 1000.5D)
        Dim Ocorr = Tabela("Registro", "CodSubItem", "COD_AJ_APUR", "Valor", "FLegal", "Ocorrencia")
        Ocorr.Rows.Add("20", "", "SP000202", 5D, "Art. 1", "Estorno")
        Dim Dipam = Tabela("Registro", "CodDIP", "CodigoCidadeSPED", "Valor")
        Dipam.Rows.Add("30", "22", "3550308", 7D)
        Dados.Tables.AddRange({CFOPs, Inter, Ocorr, Dipam})

        Dim Linhas = TorreNo.frmGia2.LinhasGiaSP(Tabelas(), Dados, "110.042.490.114", "12345678000199", "4711302", "2024", "03", "01", "01", False, New Date(2024, 4, 10, 8, 30, 0), "")

        Assert.Equal("0101" & "20240410" & "083000" & "0000" & "0210" & "0001", Linhas(0))
        Assert.Equal("05" & "110042490114" & "12345678000199" & "4711302" & "01" & "202403" & "000000" & "01" & "1" & "0", Linhas(1).Substring(0, 53))
        Assert.EndsWith("0000" & "0002" & "0001" & "0001" & "0000", Linhas(1))
        Assert.StartsWith("10610200" & "000000000100050" & "000000000100050" & "000000000012006", Linhas(2))
        Assert.EndsWith("0001", Linhas(2))
        Assert.StartsWith("1412000000000100050", Linhas(3))
        Assert.StartsWith("10510200", Linhas(4))
        Assert.StartsWith("2000202000000000000500", Linhas(5))
        Assert.Equal("30" & "22" & "01004" & "000000000000700", Linhas(6))
        Assert.Equal(7, Linhas.Count)
    End Sub

    <Fact>
    Public Sub GiaSP_SemMovimentoSoCabecalhos()
        Dim Linhas = TorreNo.frmGia2.LinhasGiaSP(Tabelas(), New DataSet, "1", "2", "3", "2024", "03", "02", "02", True, Now, "")
        Assert.Equal(2, Linhas.Count)
        Assert.Equal("0" & "0", Linhas(1).Substring(51, 2))
    End Sub

    <Fact>
    Public Sub GiaRJeMG_RegistrosDoProcedimentoComDadosDaTela()
        Dim Dados As New DataSet
        Dim T As New DataTable
        T.Columns.Add("Registro")
        T.Columns.Add("NumeroDeclaracao")
        T.Columns.Add("Valor", GetType(Decimal))
        T.Columns.Add("Data", GetType(Date))
        T.Rows.Add("00", "", 12.3D, New Date(2024, 3, 31))
        T.Rows.Add("10", "", 0.5D, DBNull.Value)
        Dados.Tables.Add(T)
        Dim Cabecalho As New Dictionary(Of String, String) From {{"NumeroDeclaracao", "42"}}

        Assert.Equal({"0042000000000001230" & "20240331", "10000000000000050"}, TorreNo.frmGia2.LinhasGiaProcedimento(Dados, Cabecalho, False).ToArray)
        Assert.Single(TorreNo.frmGia2.LinhasGiaProcedimento(Dados, Cabecalho, True))
    End Sub

    <Fact>
    Public Sub GiaRJ_UFDoAcreTemCodigo()
        Assert.Equal("012", Tabelas().PegaUFGIA("27", "RJ"))
    End Sub

    <Fact>
    Public Sub GiaSubItens_SaldoNegativoNaoSalva()
        ' Subitems loaded or added from the dialog can pass the adjustment total.
        Using Tela As TorreNo.frmGiaSubItens = TelaSemConexao(Of TorreNo.frmGiaSubItens)(), Respostas As New RespostasMensagens(DialogResult.No)
            Membro(Of ToolStripLabel)(Tela, "txtValorE110").Text = "-10"
            GetType(TorreNo.frmGiaSubItens).GetMethod("btnSalvar_Click", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(Tela, New Object() {Nothing, EventArgs.Empty})
            Assert.Equal("O Saldo á atingir deve ser igual a 0 para Salvar as alterações feitas na tela!", Assert.Single(Respostas.Mensagens))
        End Using
    End Sub

    <Theory>
    <InlineData("1234,56", 15, "000000000123456")>
    <InlineData("", 4, "0000")>
    Public Sub Gia_ValorComDuasDecimaisImplicitas(ByVal Valor As String, ByVal Tamanho As Integer, ByVal Esperado As String)
        Assert.Equal(Esperado, TorreNo.frmGia2.GiaValor(Valor, Tamanho))
    End Sub

    <Fact>
    Public Sub Contmatic_LinhaDoDocumentoEFiltros()
        Dim T As New DataTable
        T.Columns.Add("NUM_DOC")
        T.Columns.Add("DT_DOC", GetType(Date))
        T.Columns.Add("VL_DOC", GetType(Decimal))
        T.Columns.Add("OBS")
        T.Rows.Add("123", New Date(2024, 3, 5), 10.5D, DBNull.Value)
        Assert.Equal("|123|05032024|10,50||", TorreNo.Contmatic.LinhaContmatic(T.Rows(0)))
        Assert.Equal({"57", "67"}, TorreNo.frmIntFisc.ModelosDaLista("'57', '67'").ToArray)
        Assert.Equal("0", TorreNo.frmIntFisc.IndicadorOperacao("Entradas"))
        Assert.Equal("1", TorreNo.frmIntFisc.IndicadorOperacao("Saídas"))
        Assert.Equal("", TorreNo.frmIntFisc.IndicadorOperacao("<todos>"))
    End Sub

    <Fact>
    Public Sub P100Nova_ImprimirMesSemReceitaTotalDaZeroPorCento()
        ' A month whose total revenue is zero: the shares of columns 10 and 11 print 0,00%.
        Dim Anterior As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("pt-BR")
        Dim Relatorio As CrystalDecisions.CrystalReports.Engine.ReportDocument = Nothing
        Dim Relogio As New Timer With {.Interval = 100}
        AddHandler Relogio.Tick, Sub()
                                     For Each Visor In Application.OpenForms.OfType(Of TorreNo.rptViewer)().ToArray()
                                         If Not Visor.Modal Then Continue For
                                         Relatorio = CType(Visor.rptDocument, CrystalDecisions.CrystalReports.Engine.ReportDocument)
                                         Visor.DialogResult = DialogResult.OK
                                     Next
                                 End Sub
        Try
            Using Tela As New TorreNo.RFDP100Nova, Respostas As New RespostasMensagens(DialogResult.Yes)
                For Each Nome In {"txtVL_REC_TOT_EST", "txtVL_REC_ATIV_ESTAB", "txtTotal_VL_REC_ATIV_ESTAB"}
                    Tela.Controls.Find(Nome, True).Single.Text = "0,00"
                Next
                Relogio.Start()
                GetType(TorreNo.RFDP100Nova).GetMethod("btnImprimir_Click", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Tela, New Object() {Nothing, EventArgs.Empty})
            End Using
        Finally
            Relogio.Dispose()
            Threading.Thread.CurrentThread.CurrentCulture = Anterior
        End Try
        Assert.Equal("'0,00%'", Relatorio.DataDefinition.FormulaFields("COL10").Text)
        Assert.Equal("'0,00%'", Relatorio.DataDefinition.FormulaFields("COL11").Text)
    End Sub

End Class
