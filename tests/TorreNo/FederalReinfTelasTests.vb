''' <summary>The REINF screens of 002 (R-4020) as the main menu opens them, without a database.</summary>
Public Class FederalReinfTelasTests

    Public Sub New()
        ' The program runs in the Brazilian locale (decimal comma).
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("pt-BR")
    End Sub

    Private Shared Function AbreR4020() As TorreNo.R4020
        Dim Tela As New TorreNo.R4020 With {.CaixaEntrada = "12345678000195"}
        Tela.Show()
        Application.DoEvents()
        Return Tela
    End Function

    Private Shared Function Controle(Of T As Control)(ByVal Tela As Form, ByVal Nome As String) As T
        Return CType(Tela.Controls.Find(Nome, True).Single, T)
    End Function

    <Fact>
    Public Sub R4020_Abre_NovoEventoComIDDaCaixaECombosPreenchidos()
        Dim Tela As TorreNo.R4020 = AbreR4020()
        Try
            Dim ID As String = Controle(Of TextBox)(Tela, "txtID").Text
            Assert.Equal(34, ID.Length)
            Assert.StartsWith("11234567800000", ID)
            Assert.Equal("12345678000195", Controle(Of TextBox)(Tela, "txtnrInscEstab").Text)
            Assert.Equal("1", Controle(Of ComboBox)(Tela, "cmbIndRetif").SelectedValue.ToString)
            Assert.True(Controle(Of ComboBox)(Tela, "cmbnatRend").Items.Count > 30)
            Assert.False(Controle(Of GroupBox)(Tela, "grpInfoPgto").Enabled)
            Assert.Equal(18, Controle(Of DataGridView)(Tela, "DataGridInfoProcRet").Columns.Count)
        Finally
            Tela.Close()
        End Try
    End Sub

    <Fact>
    Public Sub R4020_ValorDigitado_AoSairDoCampo_FicaComDuasCasas()
        Dim Tela As TorreNo.R4020 = AbreR4020()
        Try
            Dim Campo As TextBox = Controle(Of TextBox)(Tela, "txtvlrIR_retencoes")
            Campo.Text = "1234,5"
            Dim Handler = Tela.GetType.GetMethod("txtValor_LostFocus", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
            Handler.Invoke(Tela, {Campo, EventArgs.Empty})
            Assert.Equal("1.234,50", Campo.Text)
        Finally
            Tela.Close()
        End Try
    End Sub

    ' R-1050, R-2060, its adjustments and R-2099: what the screens do with plain input, without a
    ' database.

    Private Shared Sub Dispara(ByVal Tela As Form, ByVal Metodo As String)
        Tela.GetType.GetMethod(Metodo, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(Tela, {Tela, EventArgs.Empty})
    End Sub

    <Fact>
    Public Sub R1050_EnviarSemEventoSelecionado_NaoDizQueTransmitiu()
        Using Respostas As New RespostasMensagens(DialogResult.OK)
            Dim Tela As New TorreNo.R1050 With {.CaixaEntrada = "12345678000195"}
            Tela.Show()
            Application.DoEvents()
            Try
                Dispara(Tela, "btnEnviarEvento_Click")
                Assert.DoesNotContain(Respostas.Mensagens, Function(m) m.StartsWith("Eventos Transmitidos!"))
            Finally
                Tela.Close()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub R2060_OutroMesEscolhido_FicaNoPrimeiroDiaDesseMes()
        Dim Tela As New TorreNo.R2060 With {.CaixaEntrada = "12345678000195"}
        Tela.Show()
        Application.DoEvents()
        Try
            Dim Geracao As DateTimePicker = Controle(Of DateTimePicker)(Tela, "dtpGeracao")
            Geracao.Value = New Date(2023, 7, 15)
            Assert.Equal(New Date(2023, 7, 1), Geracao.Value.Date)
        Finally
            Tela.Close()
        End Try
    End Sub

    <Fact>
    Public Sub R2060Ajustes_SalvarSemTipoDeAjuste_NaoDeixaLinhaEmBranco()
        Using Respostas As New RespostasMensagens(DialogResult.OK)
            Dim Tela As New TorreNo.R2060Ajustes With {.Ano = "2024", .Mes = "3"}
            Tela.Show()
            Application.DoEvents()
            Try
                Controle(Of TextBox)(Tela, "txtdescAjuste").Text = "Ajuste"
                Dispara(Tela, "btnGerar_Click")
                Assert.Single(Respostas.Mensagens)
                Assert.Equal(0, Controle(Of DataGridView)(Tela, "DataGridView1").Rows.Count)
            Finally
                Tela.Close()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub R2099_TodasAsRespostasNao_MostraACompetenciaSemMovimento()
        Using Respostas As New RespostasMensagens(DialogResult.OK)
            Dim Tela As New TorreNo.R2099 With {.CaixaEntrada = "12345678000195", .Ano = "2024", .Mes = "3"}
            Tela.Show()
            Application.DoEvents()
            Try
                For Each Nome As String In {"cmbevtServTm", "cmbevtServPr", "cmbevtAssDespRec", "cmbevtAssDespRep", "cmbevtComProd", "cmbevtCPRB", "cmbevtAquis", "cmbevtPgtos"}
                    Controle(Of ComboBox)(Tela, Nome).SelectedIndex = 1
                Next
                Assert.True(Controle(Of Panel)(Tela, "pnlcompSemMovto").Visible)
                Controle(Of ComboBox)(Tela, "cmbevtServTm").SelectedIndex = 0
                Assert.False(Controle(Of Panel)(Tela, "pnlcompSemMovto").Visible)
            Finally
                Tela.Close()
            End Try
        End Using
    End Sub

End Class
