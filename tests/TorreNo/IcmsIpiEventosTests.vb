Public Class IcmsIpiEventosTests

    Private Const Instancia As Reflection.BindingFlags = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public

    Private Shared Function Controle(Of T As System.Windows.Forms.Control)(ByVal Tela As System.Windows.Forms.Form, ByVal Nome As String) As T
        Return CType(Tela.Controls.Find(Nome, True)(0), T)
    End Function

    Private Shared Function Membro(ByVal Tela As Object, ByVal Nome As String) As Object
        Dim Campo = Tela.GetType.GetField(Nome, Instancia)
        If Campo IsNot Nothing Then Return Campo.GetValue(Tela)
        Return Tela.GetType.GetProperty(Nome, Instancia).GetValue(Tela)
    End Function

    Private Shared Function Chama(ByVal Tela As Object, ByVal Nome As String, ParamArray Argumentos As Object()) As Object
        Return Tela.GetType.GetMethod(Nome, Instancia).Invoke(Tela, Argumentos)
    End Function

    ''' <summary>
    ''' frmDeclan2 holds OleDb fields, which Mono cannot create; this runs Form's constructor and the
    ''' screen's own InitializeComponent alone, so the controls and their Handles are the program's.
    ''' </summary>
    Private Shared Function TelaDeclan() As TorreNo.frmDeclan2
        Dim Tela = CType(Runtime.Serialization.FormatterServices.GetUninitializedObject(GetType(TorreNo.frmDeclan2)), TorreNo.frmDeclan2)
        GetType(System.Windows.Forms.Form).GetConstructor(Type.EmptyTypes).Invoke(Tela, Nothing)
        For Each Texto In GetType(TorreNo.frmDeclan2).GetFields(Instancia Or Reflection.BindingFlags.DeclaredOnly)
            If Texto.FieldType Is GetType(String) Then Texto.SetValue(Tela, "")
        Next
        Chama(Tela, "InitializeComponent")
        Return Tela
    End Function

    <Fact>
    Public Sub Declan_EstoqueDigitadoFicaFormatadoEVazioViraZero()
        Using Tela = TelaDeclan()
            Dim Inicial = Controle(Of System.Windows.Forms.TextBox)(Tela, "txtEstoqueInicial")
            Dim Final = Controle(Of System.Windows.Forms.TextBox)(Tela, "txtEstoqueFinal")
            Inicial.Text = Format(1234.5D, "0.00")
            Final.Text = "abc"
            Chama(Tela, "txtEstoque_Leave", Inicial, EventArgs.Empty)
            Chama(Tela, "txtEstoque_Leave", Final, EventArgs.Empty)
            Assert.Equal(Format(1234.5D, "#,##0.00"), Inicial.Text)
            Assert.Equal(Format(0D, "#,##0.00"), Final.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Declan_ReceitaDoEstabelecimentoEDaEmpresaPorMesETotal()
        Using Tela = TelaDeclan()
            Dim Receitas As New DataTable
            For Each Coluna In {"Ano", "Mes", "VL_Receita", "Vl_Servico", "Vl_Faturamento"}
                Receitas.Columns.Add(Coluna)
            Next
            Receitas.Rows.Add("2024", "1", "100", "0", "150")
            Receitas.Rows.Add("2024", "12", "40", "0", "90")
            Tela.GetType.GetField("DTRelatorioFaturamento", Instancia).SetValue(Tela, Receitas)
            Chama(Tela, "PreencheReceitas")
            Assert.Equal(Format(100D, "#,##0.00"), Controle(Of System.Windows.Forms.Label)(Tela, "lblReceitaBrutaEstabJan").Text)
            Assert.Equal(Format(90D, "#,##0.00"), Controle(Of System.Windows.Forms.Label)(Tela, "lblReceitaBrutaEmpDez").Text)
            Assert.Equal(Format(0D, "#,##0.00"), Controle(Of System.Windows.Forms.Label)(Tela, "lblReceitaBrutaEstabJun").Text)
            Assert.Equal(Format(140D, "#,##0.00"), Controle(Of System.Windows.Forms.Label)(Tela, "lblTotalReceitaBrutaEstab").Text)
            Assert.Equal(Format(240D, "#,##0.00"), Controle(Of System.Windows.Forms.Label)(Tela, "lblTotalReceitaBrutaEmp").Text)
        End Using
    End Sub

    <Fact>
    Public Sub GerarC197_TipoDeDocumentoDefineModeloEOperacao()
        Using Tela As New TorreNo.frmGerarC197
            Dim Tipo = CType(Membro(Tela, "cmbTipoDocumento"), System.Windows.Forms.ToolStripComboBox)
            Tipo.Items.AddRange(New Object() {"55-NFe (Saída)", "55-NFe e Modelo 01 (Entrada)", "57-CTE (Entrada)"})
            Tipo.SelectedIndex = 1
            Assert.Equal("55", Membro(Tela, "COD_MOD"))
            Assert.Equal("0", Membro(Tela, "IND_OPER"))
            Tipo.SelectedIndex = 0
            Assert.Equal("1", Membro(Tela, "IND_OPER"))
        End Using
    End Sub

    <Fact>
    Public Sub GerarC597_StatusDefineOsTiposDeAjusteEOSalvar()
        Using Tela As New TorreNo.frmGerarC597
            Dim Status = CType(Membro(Tela, "cmbStatus"), System.Windows.Forms.ToolStripComboBox)
            Dim Tipo = CType(Membro(Tela, "cmbTipo"), System.Windows.Forms.ToolStripComboBox)
            Status.Items.AddRange(New Object() {"Não Processados", "Processados"})
            Status.SelectedIndex = 1
            Assert.Equal(New Object() {"Outros Ajustes", "Ajustes Automáticos"}, Tipo.Items.Cast(Of Object).ToArray)
            Assert.Equal("Outros Ajustes", Tipo.Text)
            Assert.False(CType(Membro(Tela, "btnSalvar"), System.Windows.Forms.ToolStripItem).Enabled)
            Status.SelectedIndex = 0
            Assert.Equal(New Object() {"Outros Ajustes", "Dif. Alíquota"}, Tipo.Items.Cast(Of Object).ToArray)
            Assert.True(CType(Membro(Tela, "btnSalvar"), System.Windows.Forms.ToolStripItem).Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub GerarC197_LimparFiltrosEsvaziaOsFiltros()
        Using Tela As New TorreNo.frmGerarC197
            Dim CFOP = CType(Membro(Tela, "txtCFOP"), System.Windows.Forms.ToolStripTextBox)
            Dim NCM = CType(Membro(Tela, "txtNCM"), System.Windows.Forms.ToolStripTextBox)
            CFOP.Text = "5102"
            NCM.Text = "8471"
            CType(Membro(Tela, "btnLimparFiltros"), System.Windows.Forms.ToolStripMenuItem).PerformClick()
            Assert.Equal("", CFOP.Text)
            Assert.Equal("", NCM.Text)
        End Using
    End Sub

    <Fact>
    Public Sub GerarC597_BaseEAliquotaCalculamOICMS()
        Using Tela As New TorreNo.frmGerarC597
            Dim Status = CType(Membro(Tela, "cmbStatus"), System.Windows.Forms.ToolStripComboBox)
            Status.Items.Add("Não Processados")
            Status.SelectedIndex = 0
            Controle(Of System.Windows.Forms.TextBox)(Tela, "txtC170_VL_BC_ICMS").Text = Format(1000D, "0.00")
            Controle(Of System.Windows.Forms.TextBox)(Tela, "txtC170_ALIQ_ICMS").Text = Format(18D, "0.00")
            Chama(Tela, "txtC170_VL_BC_ICMS_TextChanged", Nothing, EventArgs.Empty)
            Assert.Equal(Format(180D, "#,##0.00"), Controle(Of System.Windows.Forms.TextBox)(Tela, "txtC170_VL_ICMS").Text)
        End Using
    End Sub

    ''' <summary>A base typed with letters counts as zero when the field is left, as an empty one does.</summary>
    <Fact>
    Public Sub GerarC197_BaseQueNaoEhNumeroContaComoZero()
        Using Tela As New TorreNo.frmGerarC197
            Dim Status = CType(Membro(Tela, "cmbStatus"), System.Windows.Forms.ToolStripComboBox)
            Status.Items.Add("Não Processados")
            Status.SelectedIndex = 0
            Controle(Of System.Windows.Forms.TextBox)(Tela, "txtC170_VL_BC_ICMS").Text = "mil"
            Controle(Of System.Windows.Forms.TextBox)(Tela, "txtC170_ALIQ_ICMS").Text = Format(18D, "0.00")
            Chama(Tela, "txtC170_VL_BC_ICMS_TextChanged", Nothing, EventArgs.Empty)
            Assert.Equal(Format(0D, "#,##0.00"), Controle(Of System.Windows.Forms.TextBox)(Tela, "txtC170_VL_BC_ICMS").Text)
            Assert.Equal(Format(0D, "#,##0.00"), Controle(Of System.Windows.Forms.TextBox)(Tela, "txtC170_VL_ICMS").Text)
        End Using
    End Sub

    <Fact>
    Public Sub GerarC197_AjusteDaLinhaLevaChaveDaLinhaCodigoEObservacaoDaTela()
        Using Tela As New TorreNo.frmGerarC197
            Dim Grade = Controle(Of System.Windows.Forms.DataGridView)(Tela, "DataGridView1")
            For Each Coluna In {"IND_OPER", "IND_EMIT", "COD_PART", "COD_MOD", "COD_SIT", "SER", "NUM_DOC", "NUM_ITEM", "COD_ITEM"}
                Grade.Columns.Add(Coluna, Coluna)
            Next
            Grade.AllowUserToAddRows = False
            Grade.Rows.Add("1", "0", "P1", "55", "00", "1", "321", "2", "ITEM9")
            Dim CodigoAjuste = Controle(Of System.Windows.Forms.ComboBox)(Tela, "cmbCOD_AJ")
            CodigoAjuste.Items.Add("SP10090718 - Estorno de crédito")
            CodigoAjuste.SelectedIndex = 0
            Dim Observacao = Controle(Of System.Windows.Forms.ComboBox)(Tela, "cmbObservacoesC195")
            Observacao.Items.Add("OBS001 - Texto da observação")
            Observacao.SelectedIndex = 0
            Controle(Of System.Windows.Forms.TextBox)(Tela, "txtC170_VL_BC_ICMS").Text = Format(200D, "0.00")
            Controle(Of System.Windows.Forms.TextBox)(Tela, "txtC170_ALIQ_ICMS").Text = Format(12D, "0.00")
            Controle(Of System.Windows.Forms.TextBox)(Tela, "txtC170_VL_ICMS").Text = Format(24D, "0.00")
            Controle(Of System.Windows.Forms.TextBox)(Tela, "txtVL_OUTROS").Text = Format(0D, "0.00")
            Grade.ClearSelection()
            Grade.Rows(0).Selected = True
            Dim Ajuste = Chama(Tela, "AjusteDaLinha", Grade.Rows(0))
            Assert.Equal("C197", Membro(Ajuste, "Tabela197"))
            Assert.Equal("C195", Membro(Ajuste, "Tabela195"))
            Assert.Equal("321", Membro(Ajuste, "NUM_DOC"))
            Assert.Equal("ITEM9", Membro(Ajuste, "COD_ITEM"))
            Assert.Equal("SP10090718", Membro(Ajuste, "COD_AJ"))
            Assert.Equal("Estorno de crédito", Membro(Ajuste, "DESCR_COMPL_AJ"))
            Assert.Equal("OBS001", Membro(Ajuste, "COD_OBS"))
            Assert.Equal("0", Membro(Ajuste, "OrigemTela"))
            Assert.Equal(24D, CDec(Membro(Ajuste, "VL_ICMS")))
        End Using
    End Sub

End Class
