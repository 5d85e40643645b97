''' <summary>
''' The handlers of frm02, frm05 and frm08 that run without a database: frm08's status menu and
''' NF-e print table, frm05's E13 generation and comparison from the E15, its register lines and
''' E15 filter, and frm02's ICMS-exclusion options, validity dates, save checks and typed day limits.
''' </summary>
Public Class AutomacaoSPEDEventosTests

    Private Shared Function Controle(Of T)(ByVal Tela As Object, ByVal Nome As String) As T
        Dim Tipo As Type = Tela.GetType
        Dim Flags As Reflection.BindingFlags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance
        Dim Campo As Reflection.FieldInfo = If(Tipo.GetField("_" & Nome, Flags), Tipo.GetField(Nome, Flags))
        Return CType(Campo.GetValue(Tela), T)
    End Function

    <Fact>
    Public Sub Frm08_ExtracaoGeralEDenegadasListamSozinhas()
        Using Tela As New RaldaTor.frm08
            Dim Status4 As ToolStripMenuItem = Controle(Of ToolStripMenuItem)(Tela, "mnuStatus4")
            Dim Status7 As ToolStripMenuItem = Controle(Of ToolStripMenuItem)(Tela, "mnuStatus7")
            Dim Geral As ToolStripMenuItem = Controle(Of ToolStripMenuItem)(Tela, "mnuExtracaoGeral")
            Status4.Checked = True
            Status7.Checked = True
            Geral.Checked = True
            Assert.False(Status4.Checked)
            Assert.False(Status7.Checked)
            Status4.Checked = True
            Assert.False(Geral.Checked)
            Assert.Equal({"4"}, RaldaTor.frm08.StatusMarcados(Status4.Checked, Status7.Checked, False, False, Geral.Checked, False).ToArray)
        End Using
    End Sub

    <Fact>
    Public Sub Frm08_SaidasDepoisDeEntradasNaoLiberaExtracaoGeralAOutroLogin()
        Using Tela As New RaldaTor.frm08
            Tela.Show()
            Application.DoEvents()
            Dim Movimento As ToolStripComboBox = Controle(Of ToolStripComboBox)(Tela, "cmbTipoMovimento")
            Dim Geral As ToolStripMenuItem = Controle(Of ToolStripMenuItem)(Tela, "mnuExtracaoGeral")
            Movimento.SelectedIndex = 0
            Assert.True(Geral.Enabled)
            Movimento.SelectedIndex = 1
            Assert.False(Geral.Enabled)
            Tela.Close()
        End Using
    End Sub

    <Fact>
    Public Sub Frm08_StatusEValidacaoDaConsulta()
        Assert.Equal({"G"}, RaldaTor.frm08.StatusMarcados(True, True, False, False, True, False).ToArray)
        Assert.Equal({"4", "E", "5"}, RaldaTor.frm08.StatusMarcados(True, False, True, False, False, True).ToArray)
        Assert.Equal("StatusConsultaNFe <> 'N'", RaldaTor.frm08.FiltroValidacao(True, False))
        Assert.Equal("StatusConsultaNFe = 'N'", RaldaTor.frm08.FiltroValidacao(False, True))
        Assert.Equal("", RaldaTor.frm08.FiltroValidacao(True, True))
    End Sub

    <Fact>
    Public Sub Frm08_ImpressaoDasNFeLeAsColunasDaListagem()
        Using Tela As New Form, Grid As New DataGridView
            Tela.Controls.Add(Grid)
            Dim Notas As New DataTable("Tabela")
            For Each Coluna As String In {"Serie", "Numero", "DataEmissao", "RazaoSocial", "ValorTotal", "ChaveAcessoNFE", "AmbienteSubmetido"}
                Notas.Columns.Add(Coluna)
            Next
            Notas.Rows.Add("1", "123", "2024-03-05", "Distribuidora de Combustiveis do Vale Ltda", "1500.25", "3524", "Produção")
            Grid.DataSource = Notas
            Tela.Show()
            Dim Tabela As TorreNo.Relatorio.RelNFeDataTable = RaldaTor.frm08.TabelaRelNFe(Grid)
            Assert.Equal(1, Tabela.Rows.Count)
            Dim Linha As TorreNo.Relatorio.RelNFeRow = CType(Tabela.Rows(0), TorreNo.Relatorio.RelNFeRow)
            Assert.Equal("55", Linha.ModeloDocumento)
            Assert.Equal("DISTRIBUIDORA DE COMBUSTI", Linha.RazaoSocial)
            Assert.Equal(1500.25D, Linha.ValorTotal)
            Assert.Equal("PRO", Linha.AmbienteSubmetido)
            Assert.Equal("05/03/2024", Linha.DataEmissao)
        End Using
    End Sub

    Private Shared Function TabelaE15() As DataTable
        Dim E15 As New DataTable("Tabela15")
        For Each Coluna As String In {"c16", "c17", "c18", "SeqRegistro"}
            E15.Columns.Add(Coluna)
        Next
        E15.Rows.Add("000000001000", "T1800", "N", "1")
        E15.Rows.Add("000000000500", "t1800", "N", "2")
        E15.Rows.Add("000000000200", "F1", "N", "3")
        E15.Rows.Add("000000000300", "T1800", "S", "4")
        Return E15
    End Function

    Private Shared Function TabelaE13() As DataTable
        Dim E13 As New DataTable("Tabela13")
        For n As Integer = 1 To 8
            E13.Columns.Add("c" & n)
        Next
        E13.Rows.Add("E13", "BE0001", "A", "MOD", "01", "0042", "T1800", "000000001000")
        E13.Rows.Add("E13", "BE0001", "A", "MOD", "01", "0042", "F1", "000000000200")
        Return E13
    End Function

    <Fact>
    Public Sub Frm05_GerarE13ComOsTotaisDaE15()
        Dim E13 As DataTable = TabelaE13()
        Dim Alteradas As List(Of DataRow) = RaldaTor.frm05.GerarE13(E13, RaldaTor.frm05.TotalizaE15(TabelaE15()))
        Assert.Equal(2, Alteradas.Count)
        Assert.Equal("1500", E13.Rows(0)("c8"))
        Assert.Equal("000000000200", E13.Rows(1)("c8"))
        Assert.Equal(3, E13.Rows.Count)
        Assert.Equal("CAN-T", E13.Rows(2)("c7"))
        Assert.Equal("300", E13.Rows(2)("c8"))
        Assert.Equal("0042", E13.Rows(2)("c6"))
    End Sub

    <Fact>
    Public Sub Frm05_CompararE13ApontaDivergentesEAusentes()
        Dim Texto As String = RaldaTor.frm05.CompararE13(TabelaE13(), RaldaTor.frm05.TotalizaE15(TabelaE15()))
        Assert.Contains("T1800: Calculado 1500 x Existente 1000", Texto)
        Assert.Contains("CAN-T: Não Localizado", Texto)
        Assert.DoesNotContain("F1", Texto)
    End Sub

    <Fact>
    Public Sub Frm05_RegistroMontadoPeloLeiaute()
        Dim Campos As New List(Of RaldaTor.frm05.CampoLeiaute) From {
            New RaldaTor.frm05.CampoLeiaute(1, 3, "X"), New RaldaTor.frm05.CampoLeiaute(4, 5, "N"),
            New RaldaTor.frm05.CampoLeiaute(9, 8, "D"), New RaldaTor.frm05.CampoLeiaute(17, 6, "H"), Nothing}
        Assert.Equal("E120001220240331102030", RaldaTor.frm05.MontaRegistroLeiaute({"E12", "12", "31/03/2024", "10:20:30", "1"}, Campos))
        Assert.True(RaldaTor.frm05.ValorValidoLeiaute(" ", Campos(2)))
        Assert.False(RaldaTor.frm05.ValorValidoLeiaute("31/02/2024", Campos(2)))
        Assert.False(RaldaTor.frm05.ValorValidoLeiaute("25:00:00", Campos(3)))
        Assert.False(RaldaTor.frm05.ValorValidoLeiaute("12a", Campos(1)))
        Assert.False(RaldaTor.frm05.ValorValidoLeiaute("123456", Campos(1)))
        Assert.True(RaldaTor.frm05.ValorValidoAlterado("12345678901", Nothing, True))
        Assert.False(RaldaTor.frm05.ValorValidoAlterado("", Nothing, True))
    End Sub

    <Fact>
    Public Sub Frm05_FiltroDaE15PorCOOEErro10()
        Using Tela As New Form, Grid As New DataGridView
            Tela.Controls.Add(Grid)
            Dim Dados As New DataSet
            Dim E15 As DataTable = Dados.Tables.Add("Tabela15")
            For Each Coluna As String In {"c1", "c2", "SeqRegistro"}
                E15.Columns.Add(Coluna)
            Next
            E15.Rows.Add("000123", "0001000", "1")
            E15.Rows.Add("000124", "1,5", "2")
            Grid.DataSource = Dados
            Grid.DataMember = "Tabela15"
            Tela.Show()
            Grid.Columns("c1").HeaderText = "COO"
            Grid.Columns("c2").HeaderText = "Quantidade"
            Grid.Columns("c2").Tag = New RaldaTor.frm05.CampoLeiaute(1, 7, "N")
            E15.DefaultView.RowFilter = RaldaTor.frm05.FiltroE15(Grid, "COO", "000124")
            Assert.Equal(1, E15.DefaultView.Count)
            Assert.Equal("2", E15.DefaultView(0)("SeqRegistro"))
            E15.DefaultView.RowFilter = RaldaTor.frm05.FiltroE15(Grid, "Erro:10", "")
            Assert.Equal(1, E15.DefaultView.Count)
            Assert.Equal("1,5", E15.DefaultView(0)("c2"))
            Assert.Equal("", RaldaTor.frm05.FiltroE15(Grid, "<tudo>", ""))
        End Using
    End Sub

    <Fact>
    Public Sub Frm02_OpcaoQueNaoAplicaAExclusaoFechaAsVigencias()
        Using Tela As New RaldaTor.frm02
            GetType(RaldaTor.frm02).GetMethod("PopularCombosDeduzirICMSdePisConfins", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Tela, Nothing)
            Dim Entradas As ComboBox = Controle(Of ComboBox)(Tela, "cmbDeduzirICMSdePisConfinsNFEEntradas")
            Dim Inicial As MaskedTextBox = Controle(Of MaskedTextBox)(Tela, "txtDeduzirICMSdePisConfins_VigenciaInicialEntradas")
            Entradas.SelectedValue = "1"
            Inicial.Text = "01052023"
            Assert.True(Inicial.Enabled)
            Entradas.SelectedValue = "4"
            Assert.False(Inicial.Enabled)
            Assert.False(Controle(Of Button)(Tela, "btnDeduzirICMSdePisConfinsCFOP").Enabled)
            Assert.Equal("", Inicial.Text.Replace("/", "").Trim)
        End Using
    End Sub

    <Fact>
    Public Sub Frm02_UFInvalidaDigitadaNaGradeDeInscricoesEhRecusada()
        Using Respostas As New RespostasMensagens(DialogResult.OK), Tela As New RaldaTor.frm02
            Dim Inscricoes As New DataTable
            For Each Coluna As String In {"UF", "InscricaoRG", "VigenciaInicial", "VigenciaFinal"}
                Inscricoes.Columns.Add(Coluna)
            Next
            Inscricoes.Rows.Add("SP", "", "", "")
            Dim Grade As DataGridView = Controle(Of DataGridView)(Tela, "DataGridView2")
            Dim Pagina As TabPage = CType(Grade.Parent, TabPage)
            CType(Pagina.Parent, TabControl).SelectedTab = Pagina
            Tela.Show()
            Grade.DataSource = Inscricoes
            Application.DoEvents()
            Grade.CurrentCell = Grade.Rows(0).Cells("UF")
            Grade.BeginEdit(True)
            Grade.EditingControl.Text = "XX"
            Grade.NotifyCurrentCellDirty(True)
            Assert.False(Grade.EndEdit())
            Assert.Contains("UF Inválida", Respostas.Mensagens)
            Assert.Equal("SP", Inscricoes.Rows(0)("UF"))
            Tela.Close()
        End Using
    End Sub

    <Fact>
    Public Sub Frm02_ExclusaoDoICMSOpcoesEVigencias()
        Dim Opcoes As DataTable = RaldaTor.frm02.OpcoesDeduzirICMSdePisConfins("4", "A", "B", "C")
        Assert.Equal({"1", "2", "3", "4"}, Opcoes.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("Codigo"))).ToArray)
        Assert.Contains("Não Aplicar", CStr(Opcoes.Rows(3)("Descricao")))
        Assert.True(RaldaTor.frm02.VigenciaValida("  /  /"))
        Assert.True(RaldaTor.frm02.VigenciaValida("31/12/2050"))
        Assert.False(RaldaTor.frm02.VigenciaValida("31/13/2050"))
        Assert.False(RaldaTor.frm02.VigenciaValida("01/10/20"))
    End Sub

    <Fact>
    Public Sub Frm02_VigenciaImpossivelDoCreditoOutorgadoEhRecusadaAoSalvar()
        Using Respostas As New RespostasMensagens(DialogResult.OK), Tela As New RaldaTor.frm02
            ' The designer fills the boxes with sample text; the ones a save would question are emptied.
            For Each Nome As String In {"txtIE", "txtEmail", "txtInscricaoMunicipal", "txtCaixaEntradaBaseRelacionaProduto", "txtCOD_ATIV_ECON"}
                Controle(Of Control)(Tela, Nome).Text = ""
            Next
            For Each Par As String() In {New String() {"txtIdentificacao", "11222333000181"}, New String() {"txtDataAberturaCNPJ", "01012020"},
                                         New String() {"txtCodigoAcesso", "1234"}, New String() {"txtVigenciaInicialCreditoOutorgado", "31022024"},
                                         New String() {"txtVigenciaFinalCreditoOutorgado", "31032024"}}
                Controle(Of Control)(Tela, Par(0)).Text = Par(1)
            Next
            For Each Combo As ComboBox In {Controle(Of ComboBox)(Tela, "cmbUF"), Controle(Of ComboBox)(Tela, "cmbOptanteSimplesNacional")}
                Combo.Items.Add("SP")
                Combo.SelectedIndex = 0
            Next
            Controle(Of CheckBox)(Tela, "chkRegimeEspecialICMS2").Checked = False
            Controle(Of CheckBox)(Tela, "chkManifestacao").Checked = True
            Controle(Of CheckBox)(Tela, "chkCreditoOutorgado").Checked = True
            Dim Consistencias As Reflection.MethodInfo = GetType(RaldaTor.frm02).GetMethod("Consistencias", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            Assert.False(CBool(Consistencias.Invoke(Tela, New Object() {"A"})))
            Assert.Contains("Vigência do Credito Outorgado Inválida!", Respostas.Mensagens)
        End Using
    End Sub

    <Fact>
    Public Sub Frm02_LimiteInterestadualDigitadoFicaComoDigitado()
        Using Tela As New RaldaTor.frm02
            Dim Limite As TextBox = Controle(Of TextBox)(Tela, "txtLimiteDiasManifestValidInterEstadual")
            Limite.Text = ""
            Limite.SelectedText = "3"
            Assert.Equal("3", Limite.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Frm02_CopiaDeRegrasNovoSemCaixasDeEntradaLimpaOsCodigos()
        Using Tela As New RaldaTor.RaldaTorCopiaRegraDePara
            Controle(Of TextBox)(Tela, "txtICMS").Text = "10"
            Controle(Of ToolStripButton)(Tela, "btnNovo").PerformClick()
            Assert.Equal("", Controle(Of TextBox)(Tela, "txtICMS").Text)
        End Using
    End Sub

End Class
