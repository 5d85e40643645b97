''' <summary>
''' 002's R-2010/R-2020 screen (R2010) and the DARF PIS/COFINS screen as the main menu opens them,
''' without a database.
''' </summary>
Public Class FederalR2010DarfTests

    Public Sub New()
        ' The program runs in the Brazilian locale (decimal comma).
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("pt-BR")
    End Sub

    Private Shared Function AbreR2010(ByVal TipoServico As String) As TorreNo.R2010
        Dim Tela As New TorreNo.R2010 With {.CaixaEntrada = "12345678000195", .TipoServico = TipoServico}
        Tela.Show()
        Application.DoEvents()
        Return Tela
    End Function

    Private Shared Function Controle(Of T As Control)(ByVal Tela As Form, ByVal Nome As String) As T
        Return CType(Tela.Controls.Find(Nome, True).Single, T)
    End Function

    ''' <summary>The tomador's panel, with its tab page chosen (a panel shows only on the chosen page).</summary>
    Private Shared Function PainelTomador(ByVal Tela As Form) As Panel
        Dim Painel As Panel = Controle(Of Panel)(Tela, "pnlTomador")
        Dim Pagina As Control = Painel.Parent
        While Not TypeOf Pagina Is TabPage : Pagina = Pagina.Parent : End While
        Controle(Of TabControl)(Tela, "TabControl1").SelectedTab = CType(Pagina, TabPage)
        Application.DoEvents()
        Return Painel
    End Function

    Private Shared Sub Dispara(ByVal Tela As Form, ByVal Metodo As String, ByVal ParamArray Argumentos() As Object)
        Tela.GetType.GetMethod(Metodo, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(Tela, Argumentos)
    End Sub

    <Fact>
    Public Sub R2010_Abre_NovoEventoDaCaixaSemNotas()
        Dim Tela As TorreNo.R2010 = AbreR2010("T")
        Try
            Dim ID As String = Controle(Of TextBox)(Tela, "txtID").Text
            Assert.Equal(34, ID.Length)
            Assert.StartsWith("112345678000000", ID)
            Assert.Equal("12345678000195", Controle(Of TextBox)(Tela, "txtnrInscEstab").Text)
            Assert.Equal("1 - Arquivo original", Controle(Of ComboBox)(Tela, "cmbIndRetif").Text)
            Assert.Equal(31, Controle(Of ComboBox)(Tela, "cmbtpServico").Items.Count)
            Assert.Equal(16, Controle(Of DataGridView)(Tela, "dtgNotas").Columns.Count)
            Assert.Equal("0,00", Controle(Of TextBox)(Tela, "txtvlrTotalBruto").Text)
            Assert.False(PainelTomador(Tela).Visible)
        Finally
            Tela.Close()
        End Try
    End Sub

    <Fact>
    Public Sub R2020_Abre_ComOTomador()
        Dim Tela As TorreNo.R2010 = AbreR2010("P")
        Try
            Assert.True(PainelTomador(Tela).Visible)
            Assert.Equal("CNPJ do Tomador", Controle(Of Label)(Tela, "lblCNPJPrestador").Text)
            Assert.StartsWith("R-2020", Tela.Text)
        Finally
            Tela.Close()
        End Try
    End Sub

    ''' <summary>What a click loads is what Gerar keeps, under the same column names.</summary>
    <Fact>
    Public Sub R2010_EventoCarregado_VoltaComOsMesmosCamposENotas()
        Dim Tela As TorreNo.R2010 = AbreR2010("T")
        Try
            Dim Evento As New DataTable
            Dim Campos As New Dictionary(Of String, Object) From {
                {"ID", "1123456780000002024011510300000001"}, {"indRetif", "2"}, {"nrRecibo", "1.2.3"}, {"tpInscEstab", "4"},
                {"nrInscEstab", "123456789012"}, {"indObra", "1"}, {"indCPRB", "1"}, {"cnpjPrestador", "11222333000181"},
                {"tpProcRetPrinc", "2"}, {"nrProcRetPrinc", "999"}, {"codSuspPrinc", "7"}, {"vlrTotalBruto", "1234.5"}}
            For Each c In Campos : Evento.Columns.Add(c.Key) : Next
            Evento.Rows.Add(Campos.Values.ToArray)
            Dim Notas As New DataTable
            For Each c In {"numDocto", "serie", "dtEmissaoNF", "tpServico", "vlrBruto"} : Notas.Columns.Add(c) : Next
            Notas.Rows.Add("10", "A", "15/01/2024", "100000003", "1.000,00")

            Tela.MostraRegistro(Evento.Rows(0), Notas)
            Dim Volta As Dictionary(Of String, Object) = Tela.CamposRegistro()

            For Each Nome In {"indRetif", "nrRecibo", "tpInscEstab", "nrInscEstab", "indObra", "indCPRB", "cnpjPrestador", "tpProcRetPrinc", "nrProcRetPrinc", "codSuspPrinc"}
                Assert.Equal(Campos(Nome), Volta(Nome))
            Next
            Assert.Equal("1.234,50", Controle(Of TextBox)(Tela, "txtvlrTotalBruto").Text)
            Dim Grade As DataGridView = Controle(Of DataGridView)(Tela, "dtgNotas")
            Assert.Equal(1, Grade.Rows.Count)
            Assert.Equal("100000003", Grade.Rows(0).Cells("tpServico").Value)
        Finally
            Tela.Close()
        End Try
    End Sub

    <Fact>
    Public Sub R2010_NotaClicada_VaiParaOsCamposComNumeroTravado()
        Dim Tela As TorreNo.R2010 = AbreR2010("T")
        Try
            Dim Grade As DataGridView = Controle(Of DataGridView)(Tela, "dtgNotas")
            Dim Linha As Integer = Grade.Rows.Add()
            Grade.Rows(Linha).Cells("numDocto").Value = "55"
            Grade.Rows(Linha).Cells("tpServico").Value = "100000002"
            Grade.Rows(Linha).Cells("vlrBaseRet").Value = "2500"
            Dispara(Tela, "dtgNotas_CellClick", Grade, New DataGridViewCellEventArgs(0, Linha))
            Assert.Equal("55", Controle(Of TextBox)(Tela, "txtnumDocto").Text)
            Assert.True(Controle(Of TextBox)(Tela, "txtnumDocto").ReadOnly)
            Assert.StartsWith("100000002 ", Controle(Of ComboBox)(Tela, "cmbtpServico").Text)
            Assert.Equal("2.500,00", Controle(Of TextBox)(Tela, "txtvlrBaseRet").Text)

            ' "Novo item" frees the number again and zeroes the values.
            Dispara(Tela, "btnNovoItem_Click", Tela, EventArgs.Empty)
            Assert.False(Controle(Of TextBox)(Tela, "txtnumDocto").ReadOnly)
            Assert.Equal("0,00", Controle(Of TextBox)(Tela, "txtvlrBaseRet").Text)
        Finally
            Tela.Close()
        End Try
    End Sub

    <Fact>
    Public Sub R2010_CampoDeValor_AceitaSoDigitosESeparadores()
        Dim Tela As TorreNo.R2010 = AbreR2010("T")
        Try
            Dim Letra As New KeyPressEventArgs("a"c)
            Dispara(Tela, "txtvlrTotalBruto_KeyPress", Tela, Letra)
            Assert.True(Letra.Handled)
            Dim Virgula As New KeyPressEventArgs(","c)
            Dispara(Tela, "txtvlrTotalBruto_KeyPress", Tela, Virgula)
            Assert.False(Virgula.Handled)
        Finally
            Tela.Close()
        End Try
    End Sub

    ''' <summary>The DARF screen with a month's PIS filled as Refresh fills it (its Load reads the base, so it is not shown).</summary>
    Private Shared Function DarfPreenchido() As TorreNo.frmDarfPisCofins
        Dim Tela As New TorreNo.frmDarfPisCofins With {.CaixaEntrada = "12345678000195"}
        Controle(Of Control)(Tela, "lblValorPis").Text = "123,45"
        Controle(Of Control)(Tela, "lblCompetenciaPIS").Text = "31/01/2020"
        Controle(Of Control)(Tela, "lblDataVencimentoPIS").Text = "10/01/2020"
        Controle(Of Control)(Tela, "lblCodReceitaPIS").Text = "5952"
        Return Tela
    End Function

    <Fact>
    Public Sub DarfPis_SemJurosNemMulta_TotalEOCodigoDeBarras()
        Dim Tela As TorreNo.frmDarfPisCofins = DarfPreenchido()
        Try
            Dispara(Tela, "txtValorPIS_Leave", Tela, EventArgs.Empty)
            Assert.Equal("123,45", Controle(Of Control)(Tela, "lblValorTotalPis").Text)
            Assert.Equal("85650000001-8", Controle(Of Control)(Tela, "txtBloco1PIS").Text)
            Assert.Equal("00159520031-0", Controle(Of Control)(Tela, "txtBloco4PIS").Text)
        Finally
            Tela.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub DarfPis_ComJuros_SomaNoTotalESemCodigo()
        Dim Tela As TorreNo.frmDarfPisCofins = DarfPreenchido()
        Try
            Controle(Of Control)(Tela, "txtValorJurosPIS").Text = "1,5"
            Dispara(Tela, "txtValorPIS_Leave", Tela, EventArgs.Empty)
            Assert.Equal("1,50", Controle(Of Control)(Tela, "txtValorJurosPIS").Text)
            Assert.Equal("124,95", Controle(Of Control)(Tela, "lblValorTotalPis").Text)
            Assert.Equal("", Controle(Of Control)(Tela, "txtBloco1PIS").Text)
        Finally
            Tela.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub R1600_UltimoDiaDoMes_ContaOAnoBissexto()
        Dim Tela As New TorreNo.frmR1600
        Assert.Equal(New Date(2024, 2, 29), Tela.Func_Ultimo_Dia_Mes("2024", "2"))
        Assert.Equal(New Date(2023, 12, 31), Tela.Func_Ultimo_Dia_Mes("2023", "12"))
        Tela.Dispose()
    End Sub

End Class
