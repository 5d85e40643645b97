''' <summary>002's R-4010 screen (payments to individuals) as the main menu opens it, without a database.</summary>
Public Class FederalR4010Tests

    Public Sub New()
        ' The program runs in the Brazilian locale (decimal comma).
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("pt-BR")
    End Sub

    Private Shared Function AbreR4010() As TorreNo.R4010
        Dim Tela As New TorreNo.R4010 With {.CaixaEntrada = "12345678000195"}
        Tela.Show()
        Application.DoEvents()
        Return Tela
    End Function

    Private Shared Function Controle(Of T As Control)(ByVal Tela As Form, ByVal Nome As String) As T
        Return CType(Tela.Controls.Find(Nome, True).Single, T)
    End Function

    <Fact>
    Public Sub R4010_Abre_NovoEventoComAsSecoesDoPagamentoFechadas()
        Dim Tela As TorreNo.R4010 = AbreR4010()
        Try
            Assert.Equal(34, Controle(Of TextBox)(Tela, "txtID").Text.Length)
            Assert.Equal("1", Controle(Of ComboBox)(Tela, "cmbtpProcRRA_InfoRRA").SelectedValue.ToString)
            Assert.Equal(2, Controle(Of ComboBox)(Tela, "cmbindOrigRec_InfoRRA").Items.Count)
            Assert.Equal(6, Controle(Of DataGridView)(Tela, "DataGridIdeAdv_InfoRRA").Columns.Count)
            Assert.Equal(7, Controle(Of DataGridView)(Tela, "DataGridInfoReembDep").Columns.Count)
            Assert.Equal(7, Controle(Of DataGridView)(Tela, "DataGridBenefPen_DedSusp").Columns.Count)
            Assert.False(Controle(Of GroupBox)(Tela, "grpDedSusp").Enabled)
            Assert.False(Controle(Of GroupBox)(Tela, "grpBenefPen_DedSusp").Enabled)
        Finally
            Tela.Close()
        End Try
    End Sub

    <Fact>
    Public Sub R4010_DeducaoSuspensaDoMesmoTipo_NaoEntraDuasVezes()
        Using Respostas As New RespostasMensagens
            Dim Tela As TorreNo.R4010 = AbreR4010()
            Try
                Dim Grade As DataGridView = Controle(Of DataGridView)(Tela, "DataGridDedSusp")
                Dim Tipo As ComboBox = Controle(Of ComboBox)(Tela, "cmbindTpDeducao")
                Tipo.SelectedIndex = 0
                Grade.Rows.Add()
                Grade.Rows(0).Cells("Sequencial").Value = "1"
                Grade.Rows(0).Cells("indTpDeducao").Value = Tipo.SelectedValue.ToString
                Controle(Of TextBox)(Tela, "txtvlrDedSusp").Text = "10,00"

                Tela.GetType.GetMethod("btnSalvarDedSusp_Click", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(Tela, {Tela, EventArgs.Empty})

                Assert.Equal(1, Grade.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow))
                Assert.EndsWith("já informado!", Assert.Single(Respostas.Mensagens))
            Finally
                Tela.Close()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub R4010_AdvogadoEscolhidoNaGrade_VaiParaOsCamposComAChaveTravada()
        Dim Tela As TorreNo.R4010 = AbreR4010()
        Try
            Dim Grade As DataGridView = Controle(Of DataGridView)(Tela, "DataGridIdeAdv_InfoRRA")
            Dim i As Integer = Grade.Rows.Add()
            Grade.Rows(i).Cells("Sequencial").Value = "0"
            Grade.Rows(i).Cells("tpInscAdv").Value = "2"
            Grade.Rows(i).Cells("nrInscAdv").Value = "12345678909"
            Grade.Rows(i).Cells("vlrAdv").Value = "150,00"
            Grade.CurrentCell = Grade.Rows(i).Cells("nrInscAdv")
            Grade.Rows(i).Selected = True

            Tela.GetType.GetMethod("DataGridIdeAdv_InfoRRA_CellClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(Tela, {Grade, New DataGridViewCellEventArgs(0, i)})

            Assert.Equal("2", Controle(Of ComboBox)(Tela, "cmbtpInscAdv_InfoRRA").SelectedValue.ToString)
            Assert.Equal("12345678909", Controle(Of TextBox)(Tela, "txtnrInscAdv_InfoRRA").Text)
            Assert.Equal("150,00", Controle(Of TextBox)(Tela, "txtvlrAdv_InfoRRA").Text)
            Assert.False(Controle(Of TextBox)(Tela, "txtnrInscAdv_InfoRRA").Enabled)
        Finally
            Tela.Close()
        End Try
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

    ' Sections of the payment: a refused delete.

    Private Shared Sub Clica(ByVal Tela As Form, ByVal Handler As String, ByVal ParamArray Argumentos() As Object)
        Tela.GetType.GetMethod(Handler, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(Tela, Argumentos)
    End Sub

    <Fact>
    Public Sub R4010_AdvogadoNaoExcluidoPorFaltarOProcesso_OSalvarSeguinteAlteraOAdvogado()
        Using Respostas As New RespostasMensagens
            Dim Tela As TorreNo.R4010 = AbreR4010()
            Try
                Dim Grade As DataGridView = Controle(Of DataGridView)(Tela, "DataGridIdeAdv_InfoProcJud")
                Dim i As Integer = Grade.Rows.Add()
                For Each Par In {({"Sequencial", "0"}), ({"Sequencial_idePgto", "0"}), ({"Sequencial_infoPgto", "0"}), ({"tpInscAdv", "2"}), ({"nrInscAdv", "12345678909"}), ({"vlrAdv", "150,00"})}
                    Grade.Rows(i).Cells(Par(0)).Value = Par(1)
                Next
                Grade.CurrentCell = Grade.Rows(i).Cells("nrInscAdv")
                Grade.Rows(i).Selected = True
                Clica(Tela, "DataGridIdeAdv_InfoProcJud_CellClick", Grade, New DataGridViewCellEventArgs(0, i))

                ' the process number is still empty: the delete is refused
                Clica(Tela, "btnExcluirIdeAdv_InfoProcJud_Click", Tela, EventArgs.Empty)
                Assert.Equal("Informe o número do processo judicial!", Assert.Single(Respostas.Mensagens))

                Controle(Of TextBox)(Tela, "txtnrProc_infoProcJud").Text = "5001"
                Controle(Of TextBox)(Tela, "txtvlrAdv_InfoProcJud").Text = "200,00"
                Clica(Tela, "btnSalvarIdeAdv_InfoProcJud_Click", Tela, EventArgs.Empty)

                ' the save alters the lawyer chosen, then keeps the grid in the event's table (no connection can be had here)
                Assert.Equal("200,00", Assert.Single(Grade.Rows.Cast(Of DataGridViewRow)).Cells("vlrAdv").Value)
            Finally
                Tela.Close()
            End Try
        End Using
    End Sub

    ' The exempt income chosen in its grid.

    <Fact>
    Public Sub R4010_RendimentoIsentoCodigo9SemDataDoLaudo_VaiParaOsCamposParaEdicao()
        Using Respostas As New RespostasMensagens
            Dim Tela As TorreNo.R4010 = AbreR4010()
            Try
                Controle(Of GroupBox)(Tela, "grpRendIsento").Enabled = True   ' as choosing a payment does
                Dim Grade As DataGridView = Controle(Of DataGridView)(Tela, "DataGridRendIsento")
                Dim i As Integer = Grade.Rows.Add()
                For Each Par In {({"Sequencial", "0"}), ({"Sequencial_idePgto", "0"}), ({"Sequencial_infoPgto", "0"}), ({"tpIsencao", "9"}), ({"vlrIsento", "500,00"}), ({"descRendimento", ""}), ({"dtLaudo", ""})}
                    Grade.Rows(i).Cells(Par(0)).Value = Par(1)
                Next
                Grade.CurrentCell = Grade.Rows(i).Cells("vlrIsento")
                Grade.Rows(i).Selected = True

                Clica(Tela, "DataGridRendIsento_CellClick", Grade, New DataGridViewCellEventArgs(0, i))

                Dim Tipo As ComboBox = Controle(Of ComboBox)(Tela, "cmbtpIsencao")
                Assert.Equal("9", Tipo.SelectedValue.ToString)
                Assert.Equal("500,00", Controle(Of TextBox)(Tela, "txtvlrIsento").Text)
                Assert.False(Tipo.Enabled)   ' chosen for edit, its type locked
                Assert.Empty(Respostas.Mensagens)
            Finally
                Tela.Close()
            End Try
        End Using
    End Sub

End Class
