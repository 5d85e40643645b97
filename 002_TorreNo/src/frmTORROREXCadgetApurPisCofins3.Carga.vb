' Loads and drives a monthly PIS/COFINS assessment screen. On load it fixes the reference month,
' fills the credit-code list, builds a consolidation menu of entry boxes and reads which ICMS
' deduction flags are active. The reference month is a single year on the historical server and
' the current period otherwise. Changing the month sets Mes, Ano and the shared OperacaoProibida
' flag, which blocks saving when the period is not open or the connection is historical. Editing
' the credit grid checks that usage never exceeds the available balance, recalculates through
' CalculaGridCreditoNova and disables the summary buttons, which only a successful save turns back
' on.
Partial Public Class frmTORROREXCadgetApurPisCofins3
    Inherits System.Windows.Forms.Form

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
        Me.Dispose()
    End Sub
    ''' <summary>
    ''' Setting txtCompetencia.Value below can raise txtCompetencia_ValueChanged, which fills Mes
    ''' and Ano and may clear the screen before the rest of this load runs.
    ''' </summary>
    Private Sub frmTORROREXCadgetApurPisCofins_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtCompetencia.Left = 250
        txtCompetencia.Top = 4
        ' On the historical server with a chosen year, the picker is locked to that year, so year
        ' 2019 gives a range of 01/01/2019 to 31/12/2019. These day-first date strings rely on a
        ' day-first current culture for CDate.
        If My.Settings.EstaServidorHistorico = "S" And Funcoes.MyVal(ExercicioEscolhido) <> 0 Then
            txtCompetencia.Value = CDate("01/01/" & ExercicioEscolhido)
            txtCompetencia.MinDate = CDate("01/01/" & ExercicioEscolhido)
            txtCompetencia.MaxDate = CDate("31/12/" & ExercicioEscolhido)
        Else
            Dim Ano As String = ""
            Dim Mes As String = ""

            ' Otherwise the current period for the company CNPJ comes back through Ano and Mes. It
            ' is turned into the first day of that month and also kept in CompetenciaInicial.
            Dim TSPEDCompetencia As New TORROREXFuncoes.TSPEDCompetencia(ConnectionStringDB)
            TSPEDCompetencia.CompetenciaAtual(CaixaEntradaCNPJ, Ano, Mes)
            CompetenciaInicial = CDate("01/" & Mes & "/" & Ano)
            txtCompetencia.Value = CompetenciaInicial
        End If
        Dim CodCred As PisCofins3 = New PisCofins3(TSPED)
        Call CodCred.CriaTabela_CodCred(cmbCodCred, True)
        Dim Dados As New Dados("", "", CaixaEntradaMatriz)
        GrupoCaixasEntradas = Dados.RetornaGrupoCaixasEntrada(ListaCaixasEntradasGeral, TSPED, IPServidorSPED, NomeDatabaseSPED)
        btnCaixasEntradas.DropDownItems.Clear()
        ' GrupoCaixasEntradas is a pipe-separated list. Split always yields at least one element,
        ' so the loop runs at least once and Consolidado ends True, even for an empty list, which
        ' produces one blank item.
        Dim TodasCaixasEntradas As String() = GrupoCaixasEntradas.Trim.Split("|"c)
        Dim controlador, quantidade As Integer
        Dim NomeBtn As String
        Dim btnDados, btnTodos As ToolStripMenuItem
        quantidade = TodasCaixasEntradas.Length - 1
        For controlador = 0 To quantidade
            NomeBtn = "btn" & Str(controlador).Trim
            btnDados = New ToolStripMenuItem(TodasCaixasEntradas(controlador).Trim, Nothing, New EventHandler(AddressOf Handle_btnCaixaEntrada_Consolidar_Click), NomeBtn)
            If controlador = 0 Then
                btnTodos = New ToolStripMenuItem("<Consolidar Todos>", Nothing, New EventHandler(AddressOf Handle_btnCaixaEntrada_Consolidar_Click), "btnConsolidarTodos")
                btnTodos.CheckOnClick = True
                btnTodos.CheckState = CheckState.Unchecked
                btnTodos.Checked = True
                btnCaixasEntradas.DropDownItems.Add(btnTodos)
            End If
            btnDados.Text = TodasCaixasEntradas(controlador).Trim
            btnDados.CheckOnClick = True
            btnDados.CheckState = CheckState.Unchecked
            btnDados.Checked = False
            btnCaixasEntradas.DropDownItems.Add(btnDados)
            Consolidado = True
        Next
        Call Handle_btnCaixaEntrada_Consolidar_Click(btnCaixasEntradas.DropDownItems.Item(0), e)

        ' The save and summary buttons start disabled; the summary buttons are only enabled again
        ' by a successful save.
        Call LimpaTela()
        tsbResumoApuracaoPIS.Enabled = False
        tsbResumoApuracaoCOFINS.Enabled = False
        btnSalvar.Enabled = False

        ' Reads the entry box's ICMS deduction settings for the company CNPJ into form-level
        ' fields.
        Dim CaixaEntrada As New TORROREXFuncoes.CaixaEntrada(ConnectionStringDB2, ConnectionStringDB)
        CaixaEntrada.Identificacao = CaixaEntradaCNPJ
        CaixaEntrada.SelectRegistro()
        DeduzirICMSdePisConfinsNFESaidas = CaixaEntrada.DeduzirICMSdePisConfinsNFESaidas
        DeduzirICMSdePisConfinsSATNFC = CaixaEntrada.DeduzirICMSdePisConfinsSATNFC
        DeduzirICMSdePisConfinsNFEEntradas = CaixaEntrada.DeduzirICMSdePisConfinsNFEEntradas
        DeduzirICMSdePisConfinsECF = CaixaEntrada.DeduzirICMSdePisConfinsECF
        DeduzirICMSdePisConfinsDevolucoesEntradas = CaixaEntrada.DeduzirICMSdePisConfinsDevolucoesSaidas
        DeduzirICMSdePisConfinsDevolucoesSaidas = CaixaEntrada.DeduzirICMSdePisConfinsDevolucoesEntradas
        DeduzirICMSdePisConfinsCTESaidas = CaixaEntrada.DeduzirICMSdePisConfinsCTESaidas
        ' Each flag has one specific code that is turned into an empty string, so that code counts
        ' the same as an unset flag in the check below. Any other non-empty code marks an ICMS
        ' exclusion.
        If DeduzirICMSdePisConfinsNFESaidas = "3" Then
            DeduzirICMSdePisConfinsNFESaidas = ""
        End If
        If DeduzirICMSdePisConfinsSATNFC = "4" Then
            DeduzirICMSdePisConfinsSATNFC = ""
        End If
        If DeduzirICMSdePisConfinsECF = "2" Then
            DeduzirICMSdePisConfinsECF = ""
        End If
        If DeduzirICMSdePisConfinsNFEEntradas = "4" Then
            DeduzirICMSdePisConfinsNFEEntradas = ""
        End If
        If DeduzirICMSdePisConfinsDevolucoesEntradas = "4" Then
            DeduzirICMSdePisConfinsDevolucoesEntradas = ""
        End If
        If DeduzirICMSdePisConfinsDevolucoesSaidas = "3" Then
            DeduzirICMSdePisConfinsDevolucoesSaidas = ""
        End If
        If DeduzirICMSdePisConfinsCTESaidas = "3" Then
            DeduzirICMSdePisConfinsCTESaidas = ""
        End If
        ' TemExclusaoICMS is only ever set to True here and never reset, so it keeps its earlier
        ' value when all flags are empty.
        If (DeduzirICMSdePisConfinsCTESaidas <> "" Or DeduzirICMSdePisConfinsSATNFC <> "" Or DeduzirICMSdePisConfinsECF <> "" Or DeduzirICMSdePisConfinsNFEEntradas <> "" Or DeduzirICMSdePisConfinsDevolucoesEntradas <> "" Or DeduzirICMSdePisConfinsDevolucoesSaidas <> "" Or DeduzirICMSdePisConfinsCTESaidas <> "" Or DeduzirICMSdePisConfinsNFESaidas <> "") Then
            TemExclusaoICMS = True
        End If
    End Sub

    Private Sub txtCompetencia_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCompetencia.ValueChanged
        ' Exits while no SPED connection string is set, so month changes made before then leave
        ' Mes, Ano and OperacaoProibida untouched.
        If ConnectionStringSPED.Trim.Length = 0 Then Exit Sub
        ' Mes and Ano are zero-padded strings, so March 2024 gives '03' and '2024'.
        ' btnSalvar_Click later passes them to the save.
        Mes = Format(txtCompetencia.Value.Month, "00")
        Ano = Format(txtCompetencia.Value.Year, "0000")
        ' One fixed login skips the period checks and does not clear the screen.
        If My.Settings.UsuarioLogin = "11122233344" Then
            OperacaoProibida = False
        Else
            Dim Data As String = "01/" & Mes & "/" & Ano
            Dim UltimaDataCompetencia As String = Diversos.UltimaDataDestaCompetencia(Format(CDate(Data).AddMonths(-1).Month, "00"), Format(CDate(Data).AddMonths(-1).Year, "0000"))
            OperacaoProibida = False

            Dim TSPEDCompetencia As New TORROREXFuncoes.TSPEDCompetencia(ConnectionStringDB)
            Dim StatusReabertura As String = ""
            Dim StatusEncerramento As String = "" : Dim DataProcessamento As String = "" : Dim HoraProcessamento As String = ""
            ' StatusReabertura must be 'A' for the period to be usable; any other value blocks
            ' saving through OperacaoProibida.
            TSPEDCompetencia.RetornarStatusCompetencia(CaixaEntradaCNPJ, Ano, Mes, StatusReabertura, StatusEncerramento, DataProcessamento, HoraProcessamento)
            If StatusReabertura <> "A" Then
                OperacaoProibida = True
                MsgBox("Competência " & txtCompetencia.Text & " Já Fechada/Encerrada. Nenhum Valor Poderá Ser Calculado", MsgBoxStyle.Exclamation, "MENSAGEM")
            End If
            ' On the historical server this returns before LimpaTela, so the screen is not
            ' cleared. Both messages can appear one after another.
            If My.Settings.EstaServidorHistorico = "S" Then
                OperacaoProibida = True
                MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Sub
            End If
            Call LimpaTela()
        End If
    End Sub

    Private Sub DataGridView1_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles DataGridView1.CellValidating
        ' Runs only for an actual edit, not when focus merely leaves a cell. Columns are matched
        ' by Name, ignoring case.
        If Not DataGridView1.IsCurrentCellInEditMode Then Exit Sub
        Dim headerText As String = DataGridView1.Columns(e.ColumnIndex).Name
        If headerText.ToUpper = "ValorEfetivoUtilizado_pis".ToUpper Then
            Dim value01 As String = e.FormattedValue.ToString.Trim
            ' Usage above the row's available balance sets the row error and cancels, which keeps
            ' the user in the cell. Typing 150 against a balance of 100 is refused.
            If Funcoes.MyVal(value01) > Funcoes.MyVal(DataGridView1.Rows(e.RowIndex).Cells("SD_CRED_DISP_EFD_pis").Value.ToString) Then
                DataGridView1.Rows(e.RowIndex).ErrorText = "Valor digitado de utilização do Crédito Não pode ser maior do que o Disponível para Utilização do respectivo Código de Crédito"
                e.Cancel = True
            Else
                ' An accepted value is rewritten with two decimals and the current culture's group
                ' separators, so 1234.5 becomes 1,234.50 under a dot-decimal culture.
                DataGridView1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = Format(Funcoes.MyVal(value01), "###,###,##0.00")
            End If
        End If

        If headerText.ToUpper = "ValorEfetivoUtilizado_cofins".ToUpper Then
            Dim value02 As String = e.FormattedValue.ToString.Trim
            If Funcoes.MyVal(value02) > Funcoes.MyVal(DataGridView1.Rows(e.RowIndex).Cells("SD_CRED_DISP_EFD_cofins").Value.ToString) Then
                DataGridView1.Rows(e.RowIndex).ErrorText = "Valor digitado de utilização do Crédito Não pode ser maior do que o Disponível para Utilização do respectivo Código de Crédito"
                e.Cancel = True
            Else
                DataGridView1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = Format(Funcoes.MyVal(value02), "###,###,##0.00")
            End If
        End If

        ' A cancelled edit shows the row error once and then clears it. An accepted edit refreshes
        ' the editor so it shows the reformatted value.
        If DataGridView1.Rows(e.RowIndex).ErrorText.Trim.Length > 0 Then
            If e.Cancel Then
                MsgBox(DataGridView1.Rows(e.RowIndex).ErrorText, MsgBoxStyle.Information, "MENSAGEM")
                DataGridView1.Rows(e.RowIndex).ErrorText = String.Empty
            End If
        Else
            DataGridView1.RefreshEdit()
        End If
        ' The recalculation runs on every validated edit, even a refused one. It also disables the
        ' summaries until the next successful save.
        Call CalculaGridCreditoNova(True)
        tsbResumoApuracaoPIS.Enabled = False
        tsbResumoApuracaoCOFINS.Enabled = False
    End Sub


    Private Sub DataGridView1_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit
        ' Clears any error left on the row once editing ends.
        Me.DataGridView1.Rows(e.RowIndex).ErrorText = String.Empty
    End Sub


    Private Sub btnSalvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalvar.Click
        ' The guards run in order: pending edit, closed or historical period, negative PIS (200)
        ' totals, negative COFINS (600) totals, then user confirmation. Any failure stops before
        ' saving.
        If DataGridView1.IsCurrentCellInEditMode Then
            MsgBox("Ainda esta em Modo de Edição a Informaçao: " & DataGridView1.CurrentCell.Value, MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If
        If OperacaoProibida Then
            MsgBox("Não é Possivel Salvar Valores Pois Esta Não é uma Competência Aberta", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If
        If Funcoes.MyVal(txt200VL_TOT_CONT_NC_DEV.Text) < 0 Or Funcoes.MyVal(txt200VL_CONT_NC_REC.Text) < 0 Or Funcoes.MyVal(txt200VL_CONT_CUM_REC.Text) < 0 Or Funcoes.MyVal(txt200VL_TOT_CONT_REC.Text) < 0 Then
            MsgBox("Valores da Contribuição do PIS Não Pode Ser Negativa!", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If
        If Funcoes.MyVal(txt600VL_TOT_CONT_NC_DEV.Text) < 0 Or Funcoes.MyVal(txt600VL_CONT_NC_REC.Text) < 0 Or Funcoes.MyVal(txt600VL_CONT_CUM_REC.Text) < 0 Or Funcoes.MyVal(txt600VL_TOT_CONT_REC.Text) < 0 Then
            MsgBox("Valores da Contribuição do COFINS Não Pode Ser Negativa!", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If
        If MsgBox("Deseja Salvar esta Apuração ?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "MENSAGEM") = MsgBoxResult.No Then
            Exit Sub
        End If
        Cursor = Cursors.WaitCursor
        Dim PisCofins As New PisCofins(TSPED)
        ' Saves for CaixaEntradaMatriz using Ano and Mes from the last month change, the grid, and
        ' six PIS plus six COFINS totals. Only success enables the summary buttons.
        If PisCofins.SalvarApuracaoMes(CaixaEntradaMatriz, Ano, Mes, Me.DataGridView1, _
                                       txt200VL_TOT_CRED_DESC_ANT.Text, txt200VL_TOT_CRED_DESC.Text, txt200VL_TOT_CONT_NC_DEV.Text, txt200VL_CONT_NC_REC.Text, txt200VL_CONT_CUM_REC.Text, txt200VL_TOT_CONT_REC.Text, _
                                       txt600VL_TOT_CRED_DESC_ANT.Text, txt600VL_TOT_CRED_DESC.Text, txt600VL_TOT_CONT_NC_DEV.Text, txt600VL_CONT_NC_REC.Text, txt600VL_CONT_CUM_REC.Text, txt600VL_TOT_CONT_REC.Text) = False Then
            MsgBox("Atualização Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")
            tsbResumoApuracaoPIS.Enabled = False
            tsbResumoApuracaoCOFINS.Enabled = False
        Else
            MsgBox("Apuração Salva Com Sucesso!", MsgBoxStyle.Information, "MENSAGEM")
            tsbResumoApuracaoPIS.Enabled = True
            tsbResumoApuracaoCOFINS.Enabled = True
        End If
        Cursor = Cursors.Default
    End Sub

End Class
