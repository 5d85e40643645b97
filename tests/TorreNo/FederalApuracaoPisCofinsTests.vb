''' <summary>
''' 002's PIS/COFINS assessment screen (frmTORROREXCadgetApurPisCofins3), its credit control screen
''' (frmR1100_R1500) and the classes they save through (PisCofins, PisCofins3), without a database.
''' </summary>
Public Class FederalApuracaoPisCofinsTests

    Public Sub New()
        ' The program runs in the Brazilian locale (decimal comma).
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("pt-BR")
    End Sub

    Private Shared Function Controle(Of T As Control)(ByVal Tela As Form, ByVal Nome As String) As T
        Return CType(Tela.Controls.Find(Nome, True)(0), T)
    End Function

    Private Shared Sub Dispara(ByVal Tela As Form, ByVal Metodo As String, ByVal ParamArray Argumentos() As Object)
        Tela.GetType.GetMethod(Metodo, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(Tela, Argumentos)
    End Sub

    <Fact>
    Public Sub Apuracao_CreditoDoMesUtilizadoNaGrade_RecalculaOsTotaisASalvar()
        Using Tela As New TorreNo.frmTORROREXCadgetApurPisCofins3
            Dim Grade As DataGridView = Controle(Of DataGridView)(Tela, "DataGridView1")
            For Each Coluna As String In {"COD_CRED", "SD_CRED_DISP_EFD_pis", "ValorEfetivoUtilizado_pis", "SD_CRED_DISP_EFD_cofins", "ValorEfetivoUtilizado_cofins"}
                Grade.Columns.Add(Coluna, Coluna)
            Next
            Grade.AllowUserToAddRows = False
            Grade.Rows.Add("101", "300,00", "100,00", "1.000,00", "400,00")
            Grade.Rows.Add("102", "50,00", "50,00", "0,00", "0,00")
            Controle(Of TextBox)(Tela, "txt200VL_TOT_CONT_NC_PER").Text = "1.000,00"
            Controle(Of TextBox)(Tela, "txt200VL_TOT_CRED_DESC_ANT").Text = "200,00"
            Controle(Of TextBox)(Tela, "txt200VL_RET_NC").Text = "50,00"
            Controle(Of TextBox)(Tela, "txt200VL_TOT_CONT_CUM_PER").Text = "80,00"
            Controle(Of TextBox)(Tela, "txt600VL_TOT_CONT_NC_PER").Text = "4.600,00"

            Dispara(Tela, "CalculaGridCreditoNova", True)

            Assert.Equal("150,00", Controle(Of TextBox)(Tela, "txt200VL_TOT_CRED_DESC").Text)
            Assert.Equal("650,00", Controle(Of TextBox)(Tela, "txt200VL_TOT_CONT_NC_DEV").Text)
            Assert.Equal("600,00", Controle(Of TextBox)(Tela, "txt200VL_CONT_NC_REC").Text)
            Assert.Equal("80,00", Controle(Of TextBox)(Tela, "txt200VL_CONT_CUM_REC").Text)
            Assert.Equal("680,00", Controle(Of TextBox)(Tela, "txt200VL_TOT_CONT_REC").Text)
            Assert.Equal("4.200,00", Controle(Of TextBox)(Tela, "txt600VL_TOT_CONT_REC").Text)
            Assert.True(Controle(Of ToolStrip)(Tela, "ToolStrip1").Items("btnSalvar").Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub Apuracao_LimpaTela_ZeraValoresEFechaOSalvar()
        Using Tela As New TorreNo.frmTORROREXCadgetApurPisCofins3
            Controle(Of TextBox)(Tela, "txt610VL_CONT_PER").Text = "12,34"
            Controle(Of ComboBox)(Tela, "cmbCOD_CONT").Items.Add("01")
            Dispara(Tela, "LimpaTela")
            Assert.Equal("0,00", Controle(Of TextBox)(Tela, "txt610VL_CONT_PER").Text)
            Assert.Empty(Controle(Of ComboBox)(Tela, "cmbCOD_CONT").Items)
            Assert.False(Controle(Of ToolStrip)(Tela, "ToolStrip1").Items("btnSalvar").Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub ControleCredito_ValorAUtilizarDaCofins_PreencheOsCreditosAnterioresEOResto()
        Using Respostas As New RespostasMensagens, Tela As New TorreNo.frmR1100_R1500
            Dim Grade As DataGridView = Controle(Of DataGridView)(Tela, "dtgR1500")
            For Each Coluna As String In {"COD_CRED", "SD_CRED_DISP_EFD", "ValorEfetivoUtilizado"}
                Grade.Columns.Add(Coluna, Coluna)
            Next
            Grade.AllowUserToAddRows = False
            Grade.Rows.Add("101", "1.000,00", "0,00")
            Grade.Rows.Add("101", "800,00", "0,00")
            Dim Codigos As ComboBox = Controle(Of ComboBox)(Tela, "cmbCodCredCOFINS")
            Codigos.Items.Add("101")
            Codigos.SelectedIndex = 0
            Controle(Of TextBox)(Tela, "txtM500_VL_CRED_DISP").Text = "500,00"
            Controle(Of TextBox)(Tela, "txtM500_Disponivel_Utilizacao").Text = "2.300,00"
            Controle(Of TextBox)(Tela, "txt600VL_TOT_CONT_NC_PER").Text = "3.000,00"
            For Each Campo As String In {"txt600VL_TOT_CRED_DESC_ANT", "txt600VL_TOT_CRED_DESC", "txt600VL_RET_NC", "txt600VL_OUT_DED_NC", "txt_M500_Credito_Utilizado_Periodo"}
                Controle(Of TextBox)(Tela, Campo).Text = "0,00"
            Next
            Controle(Of TextBox)(Tela, "txtM500_Utilizar_Credito").Text = "2.000,00"

            Dispara(Tela, "txtM500_Utilizar_Credito_LostFocus", Tela, EventArgs.Empty)

            Assert.Equal("800,00", Grade.Rows(1).Cells("ValorEfetivoUtilizado").Value.ToString)
            Assert.Equal("1.800,00", Controle(Of TextBox)(Tela, "txt600VL_TOT_CRED_DESC_ANT").Text)
            Assert.Equal("200,00", Controle(Of TextBox)(Tela, "txt600VL_TOT_CRED_DESC").Text)
            Assert.Equal("1.000,00", Controle(Of TextBox)(Tela, "txt600VL_TOT_CONT_REC").Text)
        End Using
    End Sub

    <Fact>
    Public Sub ControleCredito_CreditoDoPeriodoDoPis_RecalculaOValorARecolher()
        Using Respostas As New RespostasMensagens, Tela As New TorreNo.frmR1100_R1500
            Dim Grade As DataGridView = Controle(Of DataGridView)(Tela, "dtgR1100")
            For Each Coluna As String In {"COD_CRED", "SD_CRED_DISP_EFD", "ValorEfetivoUtilizado"}
                Grade.Columns.Add(Coluna, Coluna)
            Next
            Grade.AllowUserToAddRows = False
            Grade.Rows.Add("101", "500,00", "200,00")
            Dim Codigos As ComboBox = Controle(Of ComboBox)(Tela, "cmbCodCredPIS")
            Codigos.Items.Add("101")
            Codigos.SelectedIndex = 0
            Controle(Of TextBox)(Tela, "txt200VL_TOT_CONT_NC_PER").Text = "1.000,00"
            For Each Campo As String In {"txt200VL_TOT_CRED_DESC_ANT", "txt200VL_TOT_CRED_DESC", "txt200VL_RET_NC", "txt200VL_OUT_DED_NC", "txtM100_VL_CRED_DISP"}
                Controle(Of TextBox)(Tela, Campo).Text = "0,00"
            Next
            Controle(Of TextBox)(Tela, "txt_M100_Credito_Utilizado_Periodo").Text = "150,00"

            Dispara(Tela, "txt_M100_Credito_Utilizado_Periodo_TextChanged", Tela, EventArgs.Empty)

            Assert.Equal("200,00", Controle(Of TextBox)(Tela, "txt200VL_TOT_CRED_DESC_ANT").Text)
            Assert.Equal("150,00", Controle(Of TextBox)(Tela, "txt200VL_TOT_CRED_DESC").Text)
            Assert.Equal("650,00", Controle(Of TextBox)(Tela, "txt200VL_TOT_CONT_REC").Text)
        End Using
    End Sub

    <Fact>
    Public Sub ControleCredito_SalvarSemBanco_DevolveFalsoEMostraOErro()
        Using Respostas As New RespostasMensagens, Grade As New DataGridView
            Dim P3 As New TorreNo.PisCofins3("S")
            Assert.False(P3.SalvarApuracaoMesCOFINS("12345678000195", "2024", "03", Grade, "101", "0,00", "0,00", "0,00", "0,00", "0,00", "0,00", "0,00", "0", "0,00"))
            Assert.Single(Respostas.Mensagens)
        End Using
    End Sub

    <Fact>
    Public Sub AjusteCredito_Abre_ComAsListasDoAjusteEOAvisoDaChave()
        Using Respostas As New RespostasMensagens, Tela As New TorreNo.frmRFDM110M510 With {.Ano = "2024", .Mes = "03", .Competencia = New Date(2024, 3, 1), .CaixaEntradaMatriz = "12345678000195"}
            Tela.Show()
            Application.DoEvents()
            Assert.Equal(9, Controle(Of ComboBox)(Tela, "cmbCOD_AJM510").Items.Count)
            Assert.Equal(0, Controle(Of DataGridView)(Tela, "dgvM115").Rows.Count)
            Assert.StartsWith("Atenção! Os Campos Desabilitados", Respostas.Mensagens.Last)
        End Using
    End Sub

    <Fact>
    Public Sub AjusteCredito_DetalheM115DaGrade_VaiParaOsCampos()
        Using Tela As New TorreNo.frmRFDM110M510
            Dim Grade As DataGridView = Controle(Of DataGridView)(Tela, "dgvM115")
            For Each Coluna As String In {"Sequencial", "CST_PIS", "DET_VALOR_AJ", "DET_BC_CRED", "DET_ALIQ", "DT_OPER_AJ", "DESC_AJ", "COD_CTA", "INFO_COMPL", "ALIQ_PIS"}
                Grade.Columns.Add(Coluna, Coluna)
            Next
            Grade.AllowUserToAddRows = False
            Grade.Rows.Add("3", "51", 1234.5D, 100D, 1.65D, "15/03/2024", "Devolução", "3.1.01", "", 1.65D)
            Dim CST As ComboBox = Controle(Of ComboBox)(Tela, "cmbM115CST_PIS")
            CST.Items.Clear()
            CST.Items.AddRange({"50 - Tributada", "51 - Vinculada"})

            Dispara(Tela, "dgvM115_CellEnter", Grade, New DataGridViewCellEventArgs(0, 0))

            Assert.Equal("1.234,50", Controle(Of TextBox)(Tela, "txtDET_VALOR_AJ_M115").Text)
            Assert.Equal("51 - Vinculada", CST.Text)
            Assert.Equal("Devolução", Controle(Of TextBox)(Tela, "txtDESC_AJ_M115").Text)
            Assert.Equal(New Date(2024, 3, 15), Controle(Of DateTimePicker)(Tela, "txtDT_OPER_AJ_M115").Value.Date)
            Assert.Equal("3", Tela.GetType.GetField("SequencialM115", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(Tela))
        End Using
    End Sub

    <Fact>
    Public Sub AjusteCredito_ExcluirAjusteM110OuM510DeOperacoesProprias_NaoPassaPeloCreditoDisponivel()
        ' The available credit already has the stored adjustment subtracted: deleting it goes
        ' straight to the question, with no credit lookup (which would need the base).
        For Each Registro In {"M110", "M510"}
            Using Respostas As New Tests.RespostasMensagens(DialogResult.No), Tela As New TorreNo.frmRFDM110M510
                For Each Combo In {"cmbCodCred", "cmbIndCredOri", "cmbCOD_AJ", "cmbIND_AJ"}
                    Controle(Of ComboBox)(Tela, Combo & Registro).Items.Add("0-Escolhido")
                    Controle(Of ComboBox)(Tela, Combo & Registro).SelectedIndex = 0
                Next
                Controle(Of TextBox)(Tela, "txtAliquota" & Registro).Text = "1,65"
                Controle(Of TextBox)(Tela, "txtVL_AJ" & Registro).Text = "600,00"
                Dispara(Tela, "btnExcluir" & Registro & "_Click", Tela, EventArgs.Empty)
                Assert.Equal("Deseja Excluir o Registro?", Assert.Single(Respostas.Mensagens))
            End Using
        Next
    End Sub

    <Fact>
    Public Sub AjusteCredito_SalvarDetalheSemAjusteM110_PedeOAjuste()
        Using Respostas As New RespostasMensagens, Tela As New TorreNo.frmRFDM110M510
            Dispara(Tela, "btnM115Salvar_Click", Tela, EventArgs.Empty)
            Assert.Equal("Selecione o Ajuste M110 ao Qual o Detalhamento Pertence", Respostas.Mensagens.First)
        End Using
    End Sub

    <Fact>
    Public Sub AjustesM220M620_NaoUtilizarDaGradeM620_MarcaComAChaveDosCamposDoM620()
        ' Only the M620 adjustment is filled; the M220 fields stay blank.
        Using Respostas As New Tests.RespostasMensagens(DialogResult.Yes), Tela As New TorreNo.frmRFDM220M620
            Dim Grade As DataGridView = Controle(Of DataGridView)(Tela, "dtgM620")
            For Each Coluna As String In {"COD_CONT", "COD_AJ", "NUM_DOC", "NaoUtilizado"}
                Grade.Columns.Add(Coluna, Coluna)
            Next
            Grade.Rows.Add("01", "06", "123", "")
            Grade.Rows(0).Selected = True
            Controle(Of ComboBox)(Tela, "cmbCodContribuicaoM620").Items.Add("01 - Contribuição não-cumulativa")
            Controle(Of ComboBox)(Tela, "cmbCodContribuicaoM620").SelectedIndex = 0
            Controle(Of ComboBox)(Tela, "cmbCOD_AJM620").Items.Add("06-Estorno")
            Controle(Of ComboBox)(Tela, "cmbCOD_AJM620").SelectedIndex = 0
            Controle(Of TextBox)(Tela, "txtNUM_DOCM620").Text = "123"

            ' The marking goes on to the base (none here), whose error is shown after the question.
            Record.Exception(Sub() Dispara(Tela, "btnNaoUtilizar_Click", Membro(Of ToolStripItem)(Tela, "btnNaoUtilizarM620"), EventArgs.Empty))
            Assert.StartsWith("Essa opção irá Inutilizar", Respostas.Mensagens(0))
            Assert.True(Respostas.Mensagens.Count > 1)
        End Using
    End Sub

    <Theory>
    <InlineData("01", "0")>
    <InlineData("02", "1")>
    Public Sub OrigemDoCredito_ViraIndicadorDoM100(ByVal Origem As String, ByVal Indicador As String)
        Assert.Equal(Indicador, New TorreNo.PisCofins3("").ConverteOrigemCreditoParaIndicadorCreditoOriundo(Origem))
    End Sub

    <Fact>
    Public Sub CodigosDeCredito_TabelaComItemEmBrancoPrimeiro()
        Using Combo As New ComboBox
            Call New TorreNo.PisCofins("S").CriaTabela_CodCred(Combo, True)
            Assert.Equal("", Combo.Items(0).ToString)
            Assert.StartsWith("101", Combo.Items(1).ToString)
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

End Class
