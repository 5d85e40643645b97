' Windows form that maintains, per month and year, records keyed by NAT_BC_CRED, CST_PIS and
' CST_COFINS, holding a stock value, its excluded part, the derived base, a twelfth of that base
' and the PIS/COFINS credits on it. Load sets the month picker and fills the combos; changing the
' month asks TSPEDCompetencia for that month's status and sets OperacaoProibida; Refresh fills the
' grid through F150. Entering a grid row loads that record in alter mode ("A"), while Novo clears
' the form for insert mode ("I"). Salvar and Excluir run the same guards (historical connection,
' closed month, Tabelas validation, confirmation) before calling F150, then reload the grid.
Imports TORROREXFuncoes

Public Class frmF150
    ''' <summary>
    ''' Used only to fill the NAT_BC_CRED, credit code and CST combos during Load.
    ''' </summary>
    Private Funcoes As New TORROREXMonitorFuncoes
    ''' <summary>
    ''' Set by dtpCompetencia_ValueChanged when the month's status is not "A" and checked by Salvar
    ''' and Excluir; it is reset to False only when that handler passes its connection-string check.
    ''' </summary>
    Private OperacaoProibida As Boolean = False
    Private DataMinima As Date
    ''' <summary>
    ''' First day of the month shown when the form opens, built as a day/month/year string and
    ''' assigned to the picker.
    ''' </summary>
    Private CompetenciaInicial As Date
    ''' <summary>
    ''' The public fields are read by Load and the event handlers, so the caller must set them
    ''' before the form is shown.
    ''' </summary>
    Public ConnectionStringSPED As String = ""
    Public CaixaEntrada As String = ""
    ''' <summary>
    ''' "I" makes Salvar insert, "A" makes it alter; any other value makes Salvar store nothing,
    ''' though it still refreshes the grid.
    ''' </summary>
    Public Acao As String = ""
    Public MySettingsEstaServidorHistorico As String = ""
    Public MySettingsExercicioEscolhido As String = ""
    Public MySettingsConnectionStringMYGASGER As String = ""
    Public MySettingsConnectionStringCENTRALIZADOR As String = ""
    Public TSPED As String = "N"
    'Rotinas relacionadas ao Status dos Arquivos d Escrituração por Competência a Cada EFD Contribuições Enviada à Receita Federal:
    Private StatusCorrente As String = ""
    Private StatusCorrenteFederal As String = ""

    Private Sub frmF150_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim WCompetencia As String
        Dim WCarimbo As String

        'Verifica se deve ser alterado inicialmente o Período de Visualização de Todas as Competências do Histórico para outro e se sim em qual exercício:
        If MySettingsEstaServidorHistorico = "S" And Val(MySettingsExercicioEscolhido) <> 0 Then
            ' Historical mode shows only the chosen year: the picker starts at its first day and
            ' is bounded to that year. Strings are built day-first, so CDate relies on a culture
            ' that reads dd/MM/yyyy.
            dtpCompetencia.Value = CDate("01/01/" & MySettingsExercicioEscolhido)
            CompetenciaInicial = CDate("01/01/" & MySettingsExercicioEscolhido)
            dtpCompetencia.MinDate = CDate("01/01/" & MySettingsExercicioEscolhido)
            dtpCompetencia.MaxDate = CDate("31/12/" & MySettingsExercicioEscolhido)
        Else
            CompetenciaInicial = "01/" & Format(Now, "MM/yyyy")
            WCompetencia = ""
            WCarimbo = ""
            'Data da Caixa de Entrada:
            Dim BancoT As New TSPEDCompetencia(MySettingsConnectionStringCENTRALIZADOR)
            ' Fills WCompetencia and WCarimbo by reference; the next line puts WCarimbo in the
            ' month position and WCompetencia in the year position of the day-first string.
            BancoT.CompetenciaAtual(CaixaEntrada, WCompetencia, WCarimbo)
            CompetenciaInicial = "01/" & WCarimbo & "/" & WCompetencia
        End If
        ' ValueChanged, which checks the month status, fires here only if this assignment actually
        ' changes the picker's value.
        dtpCompetencia.Value = CompetenciaInicial
        Dim Tabelas As New Tabelas
        Funcoes.CriaTabela_437(Me.cmbNAT_BC_CRED, Nothing, Nothing, False, "")
        Funcoes.CriaTabela_436(Me.cmbCodCred, False)
        ' Preselects the entry whose text starts with "18" and then locks the combo, so every
        ' record saved from this form uses that code; LimpaTela repeats this selection.
        For I As Integer = 0 To cmbNAT_BC_CRED.Items.Count - 1
            If Mid(cmbNAT_BC_CRED.Items(I).ToString, 1, 2) = "18" Then
                cmbNAT_BC_CRED.SelectedIndex = I
                Exit For
            End If
        Next
        cmbNAT_BC_CRED.Enabled = False
        Funcoes.CriaComboTributacaoPIS(Nothing, cmbCST_PIS, Nothing, "C")
        Funcoes.CriaComboTributacaoCOFINS(Nothing, cmbCST_COFINS, Nothing, "C")
        ' Editing stays off until Novo or a grid row enables the group; the two base fields are
        ' always computed, never typed.
        gp.Enabled = False
        txtVL_BC_MEN_EST.Enabled = False
        txtVL_BC_EST.Enabled = False
    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub btnNovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNovo.Click
        If MySettingsEstaServidorHistorico = "S" Then
            MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If
        Acao = "I"
        gp.Enabled = True
        LimpaTela("F150")
        cmbNAT_BC_CRED.Focus()
        TrataCamposChave(False)
    End Sub

    ''' <summary>
    ''' Guards run in a fixed order: historical connection, closed month, field validation, then
    ''' user confirmation; any failure exits without touching the database.
    ''' </summary>
    Private Sub btnSalvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalvar.Click
        Dim WF150 As F150
        If MySettingsEstaServidorHistorico = "S" Then
            MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If
        If OperacaoProibida Then
            MsgBox("Operação Não Permitida! Competência Selecionada JÁ se Encontra Fechada/Encerrada", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If
        If Not Consistencias("F150") Then
            Exit Sub
        End If
        If MsgBox("Deseja Salvar o Registro?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "MENSAGEM") = MsgBoxResult.No Then
            Exit Sub
        End If
        ' Recomputes both credits from the current monthly base and rates so the stored credits
        ' match them even if no LostFocus event fired.
        txtALIQ_PIS_LostFocus(sender, e)
        txtALIQ_COFINS_LostFocus(sender, e)
        WF150 = New F150(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)
        WF150.REG = "F150"
        WF150.MES = Format(dtpCompetencia.Value.Month, "00")
        WF150.ANO = dtpCompetencia.Value.Year
        ' Codes are the leading characters of the combo text: two for NAT_BC_CRED and the CSTs,
        ' three for CodCred.
        WF150.NAT_BC_CRED = Mid(cmbNAT_BC_CRED.Text, 1, 2)
        WF150.VL_TOT_EST = Me.txtVL_TOT_EST.Text.Trim
        WF150.EST_IMP = Me.txtEST_IMP.Text.Trim
        WF150.VL_BC_EST = Me.txtVL_BC_EST.Text.Trim
        WF150.VL_BC_MEN_EST = Me.txtVL_BC_MEN_EST.Text.Trim
        WF150.CST_PIS = Mid(cmbCST_PIS.Text, 1, 2)
        WF150.ALIQ_PIS = txtALIQ_PIS.Text.Trim
        WF150.VL_CRED_PIS = txtVL_CRED_PIS.Text.Trim
        WF150.CST_COFINS = Mid(cmbCST_COFINS.Text, 1, 2)
        WF150.ALIQ_COFINS = Me.txtALIQ_COFINS.Text.Trim
        WF150.VL_CRED_COFINS = Me.txtVL_CRED_COFINS.Text.Trim
        WF150.DESC_EST = Me.txtDESC_EST.Text.Trim
        WF150.COD_CTA = Me.txtCOD_CTA.Text.Trim
        WF150.CodCred = Mid(cmbCodCred.Text, 1, 3)
        If Me.Acao = "I" Then
            If Not WF150.IncluirRegistroF150() Then
                MsgBox("Inclusão Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")
            End If
        ElseIf Me.Acao = "A" Then
            If Not WF150.AlterarRegistroF150() Then
                MsgBox("Alteração Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")
            End If
        End If
        ' Refresh clears the form and reloads the grid for the month; the group and key combos are
        ' then locked until Novo or a row is chosen.
        btnRefresh_Click(sender, e)
        gp.Enabled = False
        TrataCamposChave(True)
    End Sub

    Private Sub btnExcluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcluir.Click
        Dim WF150 As F150
        If MySettingsEstaServidorHistorico = "S" Then
            MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If
        If OperacaoProibida Then
            MsgBox("Operação Não Permitida! Competência Selecionada JÁ se Encontra Fechada/Encerrada", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If
        ' Deletion also requires the PIS/COFINS validation to pass on what is currently shown.
        If Not Consistencias("F150") Then
            Exit Sub
        End If
        If MsgBox("Deseja Excluir o Registro?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "MENSAGEM") = MsgBoxResult.No Then
            Exit Sub
        End If
        ' Only month, year, NAT_BC_CRED and both CSTs are set, so these fields are what identifies
        ' the record to delete.
        WF150 = New F150(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)
        WF150.MES = Format(dtpCompetencia.Value.Month, "00")
        WF150.ANO = dtpCompetencia.Value.Year
        WF150.NAT_BC_CRED = Mid(cmbNAT_BC_CRED.Text, 1, 2)
        WF150.CST_PIS = Mid(cmbCST_PIS.Text, 1, 2)
        WF150.CST_COFINS = Mid(cmbCST_COFINS.Text, 1, 2)
        If Not WF150.ExcluirRegistroF150() Then
            MsgBox("Exclusão Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")
        End If
        btnRefresh_Click(sender, e)
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        LimpaTela("F150")
        Dim WF150 As New F150(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)
        WF150.MES = Format(dtpCompetencia.Value.Month, "00")
        WF150.ANO = dtpCompetencia.Value.Year
        WF150.PopulaGridF150(dtg)
        ' Column formatting is applied only when the query returned rows.
        If dtg.RowCount > 0 Then
            FormataDataGridView(dtg)
        End If
    End Sub

    Private Sub dtg_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dtg.CellEnter
        Dim WF150 As F150
        ' RowIndex is -1 for the header row, which holds no record.
        If e.RowIndex < 0 Then
            Exit Sub
        End If
        gp.Enabled = True
        Acao = "A"
        LimpaTela("F150")
        WF150 = New F150(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)
        WF150.MES = Format(dtpCompetencia.Value.Month, "00")
        WF150.ANO = dtpCompetencia.Value.Year
        ' The key is read from the grid row and SelectRegistroF150 fills the other properties; if
        ' it returns False the form stays cleared.
        WF150.CST_PIS = dtg.Rows(e.RowIndex).Cells("CST_PIS").Value.ToString
        WF150.CST_COFINS = dtg.Rows(e.RowIndex).Cells("CST_COFINS").Value.ToString
        WF150.NAT_BC_CRED = dtg.Rows(e.RowIndex).Cells("NAT_BC_CRED").Value.ToString
        If Not WF150.SelectRegistroF150() Then
            Exit Sub
        End If
        For I As Integer = 0 To cmbNAT_BC_CRED.Items.Count - 1
            If Mid(cmbNAT_BC_CRED.Items(I).ToString, 1, 2) = WF150.NAT_BC_CRED Then
                cmbNAT_BC_CRED.SelectedIndex = I
                Exit For
            End If
        Next
        ' CST items are matched through their late-bound getValue, while NAT_BC_CRED and CodCred
        ' items are matched on the first two and three characters of their text.
        For I As Integer = 0 To cmbCST_PIS.Items.Count - 1
            If cmbCST_PIS.Items(I).getValue.ToString = WF150.CST_PIS Then
                cmbCST_PIS.SelectedIndex = I
                Exit For
            End If
        Next
        For I As Integer = 0 To cmbCST_COFINS.Items.Count - 1
            If cmbCST_COFINS.Items(I).getValue.ToString = WF150.CST_COFINS Then
                cmbCST_COFINS.SelectedIndex = I
                Exit For
            End If
        Next
        For I As Integer = 0 To cmbCodCred.Items.Count - 1
            If Mid(cmbCodCred.Items(I).ToString, 1, 3) = WF150.CodCred Then
                cmbCodCred.SelectedIndex = I
                Exit For
            End If
        Next
        txtVL_TOT_EST.Text = WF150.VL_TOT_EST
        txtEST_IMP.Text = WF150.EST_IMP
        txtVL_BC_EST.Text = WF150.VL_BC_EST
        txtVL_BC_MEN_EST.Text = WF150.VL_BC_MEN_EST
        txtALIQ_PIS.Text = WF150.ALIQ_PIS
        txtVL_CRED_PIS.Text = WF150.VL_CRED_PIS
        txtALIQ_COFINS.Text = WF150.ALIQ_COFINS
        txtVL_CRED_COFINS.Text = WF150.VL_CRED_COFINS
        txtDESC_EST.Text = WF150.DESC_EST
        txtCOD_CTA.Text = WF150.COD_CTA
        ' Delete is enabled only once a record is loaded, and LimpaTela disables it again; the key
        ' combos are locked so an alteration cannot change the key.
        btnExcluir.Enabled = True
        TrataCamposChave(True)
    End Sub

    ''' <summary>
    ''' Renames headers, lets the last column fill leftover width, and makes the grid read-only with
    ''' single full-row selection, so entering a cell always means picking one whole record.
    ''' </summary>
    Private Sub FormataDataGridView(ByRef dgv As DataGridView)
        With dgv
            .Columns("NAT_BC_CRED").HeaderText = "Base Cálculo"
            .Columns("CST_PIS").HeaderText = "Op. PIS"
            .Columns("CST_COFINS").HeaderText = "Op. COFINS"
            .Columns("VL_TOT_EST").HeaderText = "Valor Total Estoque"
            .Columns("EST_IMP").HeaderText = "Parcela Estoque"
            .Columns("VL_BC_EST").HeaderText = "Valor Base de Cálculo"
            .Columns("VL_BC_MEN_EST").HeaderText = "Valor Base de Cálculo Mensal"
        End With
        For I As Integer = 0 To dgv.ColumnCount - 1
            If I = dgv.ColumnCount - 1 Then
                'Ultima coluna ganha todo o espaço não usado.
                dgv.Columns(I).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            Else
                ' Resize column widths to fit cell content width.
                dgv.Columns(I).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            End If
        Next I
        dgv.DefaultCellStyle.NullValue = ""
        dgv.DefaultCellStyle.WrapMode = DataGridViewTriState.False
        dgv.AllowUserToAddRows = False
        dgv.AllowUserToDeleteRows = False
        dgv.AllowUserToResizeColumns = True
        dgv.AllowUserToResizeRows = False
        Dim graySeperatorBorder As New DataGridViewCellStyle()
        graySeperatorBorder.BackColor = Color.FromArgb(216, 228, 248)
        dgv.AlternatingRowsDefaultCellStyle = graySeperatorBorder
        dgv.MultiSelect = False
        dgv.ReadOnly = True
        dgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        dgv.RowHeadersVisible = False
    End Sub

    ''' <summary>
    ''' Also handles the two rate boxes, whose own LostFocus handlers run as well. Commas become
    ''' dots because Val only accepts a dot as decimal separator and stops at the first character it
    ''' cannot read; empty text yields 0.
    ''' </summary>
    Private Sub FormataValores_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtVL_TOT_EST.LostFocus, txtEST_IMP.LostFocus, txtVL_BC_EST.LostFocus, txtALIQ_PIS.LostFocus, txtALIQ_COFINS.LostFocus
        If sender.name = "txtALIQ_PIS" Or sender.name = "txtALIQ_COFINS" Then
            ' Rates keep four decimals and amounts two; Format uses the current culture's
            ' separator, which the Replace converts back on the next pass.
            sender.Text = Format(Val(sender.Text.Replace(",", ".")), "#####0.0000")
        Else
            sender.Text = Format(Val(sender.Text.Replace(",", ".")), "###########0.00")
        End If
        ' Base is total stock minus the excluded part, and the monthly base is a twelfth of it:
        ' 12000.00 total and 0.00 excluded give 12000.00 and 1000.00.
        Me.txtVL_BC_EST.Text = Format(Val(Me.txtVL_TOT_EST.Text.Replace(",", ".")) - Val(Me.txtEST_IMP.Text.Replace(",", ".")), "###########0.00")
        Me.txtVL_BC_MEN_EST.Text = Format(Val(Me.txtVL_BC_EST.Text.Replace(",", ".")) / 12, "###########0.00")
        ' Credits are recomputed because the monthly base they depend on may just have changed.
        txtALIQ_PIS_LostFocus(sender, e)
        txtALIQ_COFINS_LostFocus(sender, e)
    End Sub

    ''' <summary>
    ''' Returns True only when both checks return an empty message; COFINS is checked only after PIS
    ''' passes, so at most one message is shown.
    ''' </summary>
    Private Function Consistencias(ByVal Tabela As String) As Boolean
        Dim RetornoErro As Boolean = False
        Dim RetornoMSG As String = ""
        Dim Normal As String = "C"
        Dim Tabelas As New Tabelas
        'Validações de Coerências de Campos:
        RetornoMSG = Tabelas.ValidacaoCoerenciaPIS(Normal, Mid(cmbCST_PIS.Text, 1, 2), txtALIQ_PIS.Text, _
                                     "", "", Mid(cmbNAT_BC_CRED.Text, 1, 2), Mid(cmbCodCred.Text, 1, 3))
        If RetornoMSG.Trim.Length <> 0 Then
            MsgBox(RetornoMSG, MsgBoxStyle.Information, "MENSAGEM")
        Else
            RetornoMSG = Tabelas.ValidacaoCoerenciaCOFINS(Normal, Mid(cmbCST_COFINS.Text, 1, 2), Me.txtALIQ_COFINS.Text, _
                                         "", "", Mid(cmbNAT_BC_CRED.Text, 1, 2), Mid(cmbCodCred.Text, 1, 3))
            If RetornoMSG.Trim.Length <> 0 Then
                MsgBox(RetornoMSG, MsgBoxStyle.Information, "MENSAGEM")
            Else
                RetornoErro = True
            End If
        End If
        Return RetornoErro
    End Function

    Private Sub LimpaTela(ByVal Tabela As String)
        For I As Integer = 0 To cmbNAT_BC_CRED.Items.Count - 1
            ' Clearing restores the fixed "18" selection, empties every other field and disables
            ' delete.
            If Mid(cmbNAT_BC_CRED.Items(I).ToString, 1, 2) = "18" Then
                cmbNAT_BC_CRED.SelectedIndex = I
                Exit For
            End If
        Next
        cmbCST_PIS.SelectedIndex = -1
        cmbCST_COFINS.SelectedIndex = -1
        cmbCodCred.SelectedIndex = -1
        txtVL_TOT_EST.Text = ""
        txtEST_IMP.Text = ""
        txtVL_BC_EST.Text = ""
        txtVL_BC_MEN_EST.Text = ""
        txtALIQ_PIS.Text = ""
        txtVL_CRED_PIS.Text = ""
        txtALIQ_COFINS.Text = ""
        txtVL_CRED_COFINS.Text = ""
        txtDESC_EST.Text = ""
        txtCOD_CTA.Text = ""
        btnExcluir.Enabled = False
    End Sub

    ''' <summary>
    ''' Both CST combos are enabled first; with True they and NAT_BC_CRED are disabled, while False
    ''' leaves NAT_BC_CRED as it was.
    ''' </summary>
    Private Sub TrataCamposChave(ByVal Desabilita As Boolean)
        cmbCST_PIS.Enabled = True
        cmbCST_COFINS.Enabled = True
        If Desabilita Then
            cmbNAT_BC_CRED.Enabled = False
            cmbCST_PIS.Enabled = False
            cmbCST_COFINS.Enabled = False
        End If
    End Sub

#Region "Cálculo dos Créditos PIS/COFINS"
    Private Sub txtALIQ_PIS_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtALIQ_PIS.LostFocus
        ' Credit is monthly base times rate percent: a base of 1000.00 at rate 1.6500 gives 16.50.
        txtVL_CRED_PIS.Text = Format(Val(txtVL_BC_MEN_EST.Text.Trim.Replace(",", ".")) * Val(txtALIQ_PIS.Text.Trim.Replace(",", ".")) / 100, "###########0.00")
    End Sub

    Private Sub txtALIQ_COFINS_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtALIQ_COFINS.LostFocus
        ' Same rule for COFINS: 1000.00 at 7.6000 gives 76.00.
        txtVL_CRED_COFINS.Text = Format(Val(txtVL_BC_MEN_EST.Text.Trim.Replace(",", ".")) * Val(txtALIQ_COFINS.Text.Trim.Replace(",", ".")) / 100, "###########0.00")
    End Sub
#End Region

    Private Sub cmbCST_PIS_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCST_PIS.SelectedIndexChanged
        ' Copies the PIS index to COFINS, which assumes both combos list their codes in the same
        ' order; nothing happens when PIS is cleared or COFINS is empty.
        If cmbCST_PIS.SelectedIndex <> -1 And cmbCST_COFINS.Items.Count <> 0 Then
            cmbCST_COFINS.SelectedIndex = cmbCST_PIS.SelectedIndex
        End If
    End Sub

    Private Sub dtpCompetencia_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpCompetencia.ValueChanged
        Dim WAno As String
        Dim WMes As String

        'Não Habilita Geração Se Não Tiver Indicado o Número de Conexão:
        If ConnectionStringSPED.Trim.Length = 0 Then
            Exit Sub
        End If

        WAno = Format(dtpCompetencia.Value.Year, "0000")
        WMes = Format(dtpCompetencia.Value.Month, "00")
        OperacaoProibida = False
        Dim BancoT As New TSPEDCompetencia(MySettingsConnectionStringCENTRALIZADOR)
        Dim StatusCorrente As String = ""
        Dim StatusCorrenteFederal As String = ""
        Dim WRetorno1 As String = ""
        Dim WRetorno2 As String = ""
        ' A record loaded for the previous month is dropped and the grid is reloaded for the new
        ' month.
        If Acao = "A" Then
            btnRefresh_Click(sender, e)
            gp.Enabled = False
            Acao = ""
        End If
        ' Status and the other outputs come back by reference; any status other than "A" blocks
        ' Salvar and Excluir for this month.
        BancoT.RetornarStatusCompetencia(CaixaEntrada, WAno, WMes, StatusCorrente, StatusCorrenteFederal, WRetorno1, WRetorno2)
        If StatusCorrente <> "A" Then
            OperacaoProibida = True
            MsgBox("Competência " & dtpCompetencia.Text & " Já Fechada/Encerrada. Nenhum Valor Poderá Ser Calculado", MsgBoxStyle.Exclamation, "MENSAGEM")
        End If
    End Sub

End Class
