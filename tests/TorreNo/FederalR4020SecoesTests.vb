''' <summary>The payment, payment detail, lawyer and payment abroad sections of 002's R-4020 screen, without a database.</summary>
Public Class FederalR4020SecoesTests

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

    Private Shared Sub Clica(ByVal Tela As Form, ByVal Handler As String, ByVal ParamArray Argumentos() As Object)
        Tela.GetType.GetMethod(Handler, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(Tela, Argumentos)
    End Sub

    <Fact>
    Public Sub R4020_PagamentoSalvo_EntraNaGradeComSequencialENatureza_EVaiAteABase()
        Using Respostas As New RespostasMensagens
            Dim Tela As TorreNo.R4020 = AbreR4020()
            Try
                Dim Grade As DataGridView = Controle(Of DataGridView)(Tela, "DataGridIdePgto")
                Assert.Equal(3, Grade.Columns.Count)
                Assert.Equal(9, Controle(Of DataGridView)(Tela, "DataGridInfoPgto").Columns.Count)
                Assert.Equal(6, Controle(Of DataGridView)(Tela, "DataGridIdeAdv_InfoProcJud").Columns.Count)
                Controle(Of ComboBox)(Tela, "cmbnatRend").SelectedValue = "17040"
                Controle(Of TextBox)(Tela, "txtobserv").Text = "SERVICOS"

                Clica(Tela, "btnSalvarIdePgto_Click", Tela, EventArgs.Empty)

                Dim Linha As DataGridViewRow = Assert.Single(Grade.Rows.Cast(Of DataGridViewRow))
                Assert.Equal({"0", "17040", "SERVICOS"}, {"Sequencial", "natRend", "observ"}.Select(Function(c) Linha.Cells(c).Value.ToString).ToArray)
                ' the grid is kept in the event's table: the connection is opened (none can be had here)
                Assert.Single(Respostas.Mensagens)
            Finally
                Tela.Close()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub R4020_DetalheEscolhido_VaiParaOsCamposEAbreSuasSecoes()
        Using Respostas As New RespostasMensagens
            Dim Tela As TorreNo.R4020 = AbreR4020()
            Try
                Dim Grade As DataGridView = Controle(Of DataGridView)(Tela, "DataGridInfoPgto")
                Dim i As Integer = Grade.Rows.Add()
                For Each Par In {({"Sequencial", "2"}), ({"Sequencial_idePgto", "0"}), ({"dtFG", "10/12/2024"}), ({"vlrBruto", "1.000,00"}), ({"indJud", "S"})}
                    Grade.Rows(i).Cells(Par(0)).Value = Par(1)
                Next
                Grade.CurrentCell = Grade.Rows(i).Cells("dtFG")
                Grade.Rows(i).Selected = True

                Clica(Tela, "DataGridInfoPgto_CellClick", Grade, New DataGridViewCellEventArgs(0, i))

                Assert.Equal("2", Controle(Of TextBox)(Tela, "txtSequencial_infoPgto").Text)
                Assert.Equal(New Date(2024, 12, 10), Controle(Of DateTimePicker)(Tela, "dtpdtFG").Value.Date)
                Assert.Equal("1.000,00", Controle(Of TextBox)(Tela, "txtvlrBruto").Text)
                Assert.True(Controle(Of CheckBox)(Tela, "chkindJud").Checked)
                Assert.True(Controle(Of GroupBox)(Tela, "grpInfoProcJud").Enabled)
                Assert.True(Controle(Of GroupBox)(Tela, "grpInfoPgtoExt").Enabled)
            Finally
                Tela.Close()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub R4020_AdvogadoRepetido_NaoEntraDuasVezes()
        Using Respostas As New RespostasMensagens
            Dim Tela As TorreNo.R4020 = AbreR4020()
            Try
                Dim Grade As DataGridView = Controle(Of DataGridView)(Tela, "DataGridIdeAdv_InfoProcJud")
                Dim i As Integer = Grade.Rows.Add()
                Grade.Rows(i).Cells("Sequencial").Value = "0"
                Grade.Rows(i).Cells("nrInscAdv").Value = "12345678000195"
                Controle(Of TextBox)(Tela, "txtnrInscAdv_InfoProcJud").Text = "12345678000195"

                Clica(Tela, "btnSalvarIdeAdv_InfoProcJud_Click", Tela, EventArgs.Empty)

                Assert.Single(Grade.Rows.Cast(Of DataGridViewRow))
                Assert.EndsWith("já informado!", Assert.Single(Respostas.Mensagens))
            Finally
                Tela.Close()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub R4020_PagamentoNoExteriorSemFormaDeTributacao_NaoESalvo()
        Using Respostas As New RespostasMensagens
            Dim Tela As TorreNo.R4020 = AbreR4020()
            Try
                Controle(Of ComboBox)(Tela, "cmbindNIF_InfoPgtoExt").SelectedValue = "1"
                Controle(Of ComboBox)(Tela, "cmbrelFontPg_InfoPgtoExt").SelectedValue = "500"

                Clica(Tela, "btnSalvarInfoPgtoExt_Click", Tela, EventArgs.Empty)

                Assert.Equal("Informe o(a) Forma de tributação!", Assert.Single(Respostas.Mensagens))
            Finally
                Tela.Close()
            End Try
        End Using
    End Sub

    ''' <summary>Answers (OK) each message box opened on this thread, keeping its text.</summary>
    Private NotInheritable Class RespostasMensagens
        Implements IDisposable

        Public ReadOnly Mensagens As New List(Of String)
        Private ReadOnly Relogio As New Timer With {.Interval = 100}

        Public Sub New()
            AddHandler Relogio.Tick, AddressOf Responde
            Relogio.Start()
        End Sub

        Private Sub Responde(ByVal sender As Object, ByVal e As EventArgs)
            For Each Caixa As Form In Application.OpenForms.Cast(Of Form).ToArray()
                If Caixa.GetType.Name <> "MessageBoxForm" Then Continue For
                Dim Campo = Caixa.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                Mensagens.Add(If(Campo Is Nothing, "", CStr(Campo.GetValue(Caixa))))
                Caixa.DialogResult = DialogResult.OK
            Next
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Relogio.Stop()
            Relogio.Dispose()
        End Sub
    End Class

    ' A refused delete of a process.

    <Fact>
    Public Sub R4020_ProcessoNaoExcluidoPorFaltarONumero_OSalvarSeguinteEUmaInclusao()
        Using Respostas As New RespostasMensagens
            Dim Tela As TorreNo.R4020 = AbreR4020()
            Try
                Dim Grade As DataGridView = Controle(Of DataGridView)(Tela, "DataGridInfoProcRet")
                Dim i As Integer = Grade.Rows.Add()
                For Each Par In {({"Sequencial", "0"}), ({"Sequencial_idePgto", "0"}), ({"Sequencial_infoPgto", "0"}), ({"tpProcRet", "2"}), ({"nrProcRet", "1234"})}
                    Grade.Rows(i).Cells(Par(0)).Value = Par(1)
                Next
                Grade.CurrentCell = Grade.Rows(i).Cells("nrProcRet")
                Grade.Rows(i).Selected = True

                ' the process number is empty: the delete is refused
                Clica(Tela, "btnExcluirInfoProcRet_Click", Tela, EventArgs.Empty)
                Assert.Equal("Informar o número do processo administrativo/judicial!", Assert.Single(Respostas.Mensagens))

                Controle(Of ComboBox)(Tela, "cmbtpProcRet").SelectedValue = "2"
                Controle(Of TextBox)(Tela, "txtnrProcRet").Text = "1234"
                Clica(Tela, "btnSalvarInfoProcRet_Click", Tela, EventArgs.Empty)

                ' the save is an inclusion: the process already in the grid is refused, and nothing is deleted
                Assert.Equal("Tipo/Número de Processo já informado!", Respostas.Mensagens.Last)
                Assert.Equal(2, Respostas.Mensagens.Count)
                Assert.Equal("1234", Assert.Single(Grade.Rows.Cast(Of DataGridViewRow)).Cells("nrProcRet").Value)
            Finally
                Tela.Close()
            End Try
        End Using
    End Sub

End Class
