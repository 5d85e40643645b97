''' <summary>
''' Lists, adds, edits and deletes the withheld-at-source values of the month in dtpCompetencia,
''' through the R1300F class: register 1300 (PIS/PASEP, Tabela "R1300F") or 1700 (COFINS, Tabela
''' "R1700F"), as the menu sets Tabela. The balance is the withheld amount less what was deducted,
''' refunded and compensated. Acao tracks insert ("I") versus edit ("A"); OperacaoProibida blocks
''' changes in closed months, and the historic database allows none.
''' </summary>
Public Class frmR1300F
    Private Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes
    Private OperacaoProibida As Boolean = False

    Public Tabela As String = ""
    Public MySettingsEstaServidorHistorico As String = ""
    Public MySettingsExercicioEscolhido As String = ""
    Public MySettingsConnectionStringMYGASGER As String = ""
    Public MySettingsConnectionStringCENTRALIZADOR As String = ""
    Public ConnectionStringSPED As String = ""
    Public CaixaEntrada As String = ""
    Public TSPED As String = "N"
    Public Acao As String = ""

    Private Sub frmR1300F_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cmbIND_NAT_RET.Items.AddRange(New String() {"01 - Retenção por Órgãos, Autarquias e Fundações Federais", _
                                                    "02 - Retenção por Outras Entidades da Administração Pública Federal", _
                                                    "03 - Retenção por Pessoas Jurídicas de Direito Privado", _
                                                    "04 - Recolhimento por Sociedade Cooperativa", _
                                                    "05 - Retenção por Fabricante de Máquinas e Veículos", _
                                                    "99 - Outras Retenções"})
        txtSLD_RET.ReadOnly = True

        ' The historic database restricts the picker to the chosen exercise year.
        If MySettingsEstaServidorHistorico = "S" And Val(MySettingsExercicioEscolhido) <> 0 Then
            dtpCompetencia.Value = "01" & "/" & "01" & "/" & MySettingsExercicioEscolhido
            dtpCompetencia.MinDate = "01" & "/" & "01" & "/" & MySettingsExercicioEscolhido
            dtpCompetencia.MaxDate = "31" & "/" & "12" & "/" & MySettingsExercicioEscolhido
        ElseIf ConnectionStringSPED.Trim.Length <> 0 Then
            Dim Competencia As String = Format(Now(), "yyyy")
            Dim CompetenciaNumerica As String = Format(Now(), "MM")
            Dim CurrCOMPETENCIA As New TORROREXFuncoes.TSPEDCompetencia(MySettingsConnectionStringCENTRALIZADOR)
            CurrCOMPETENCIA.CompetenciaAtual(CaixaEntrada, Competencia, CompetenciaNumerica)
            dtpCompetencia.Value = "01/" & CompetenciaNumerica & "/" & Competencia
        End If

        gp.Enabled = False
        btnRefresh_Click(Nothing, Nothing)
    End Sub

    Private Sub dtpCompetencia_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpCompetencia.ValueChanged
        If ConnectionStringSPED.Trim.Length = 0 Then Exit Sub

        OperacaoProibida = False
        Dim CurrCOMPETENCIA As New TORROREXFuncoes.TSPEDCompetencia(MySettingsConnectionStringCENTRALIZADOR)
        Dim StatusFederal As String = ""
        CurrCOMPETENCIA.RetornarStatusCompetencia(CaixaEntrada, Format(dtpCompetencia.Value.Year, "0000"), Format(dtpCompetencia.Value.Month, "00"), StatusFederal, "", "")
        If StatusFederal <> "A" Then
            OperacaoProibida = True
            MsgBox("Competência " & dtpCompetencia.Text & " Já Fechada/Encerrada. Nenhum Valor Poderá Ser Alterado", MsgBoxStyle.Exclamation, "MENSAGEM")
        End If

        btnRefresh_Click(Nothing, Nothing)
    End Sub

    Private Sub btnNovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNovo.Click
        If MySettingsEstaServidorHistorico = "S" Then
            MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        Acao = "I"
        gp.Enabled = True
        LimpaTela()
        TrataCamposChave(False)
        cmbIND_NAT_RET.Focus()
    End Sub

    Private Sub btnSalvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalvar.Click
        If MySettingsEstaServidorHistorico = "S" Then
            MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If
        If OperacaoProibida Then
            MsgBox("Operação Não Permitida! Competência Selecionada JÁ se Encontra Fechada/Encerrada", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        CalculaSaldo()
        Dim Mensagem As String = Consistencias()
        If Mensagem.Length <> 0 Then
            MsgBox(Mensagem, MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        If MsgBox("Deseja Salvar o Registro?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "MENSAGEM") = MsgBoxResult.No Then
            Exit Sub
        End If

        Dim oRetencao As R1300F = RegistroDaTela()
        If Acao = "I" Then
            If Not oRetencao.IncluirRegistro Then MsgBox("Inclusão Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")
        ElseIf Acao = "A" Then
            If Not oRetencao.AlterarRegistro Then MsgBox("Alteração Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")
        End If

        ' When TSPED is "S", the competence is marked as changed by this register and must be recalculated.
        If TSPED = "S" Then
            Dim CurrCOMPETENCIA As New TORROREXFuncoes.TSPEDCompetencia(ConnectionStringSPED)
            CurrCOMPETENCIA.AtualizaStatusAcaoCompetencia(CaixaEntrada, Format(oRetencao.Ano, "0000"), Format(oRetencao.Mes, "00"), My.Settings.UsuarioLogin, False, False, Tabela)
            MsgBox("Atenção! Recalcule a Apuração do Imposto", MsgBoxStyle.Exclamation, "MENSAGEM")
        End If

        btnRefresh_Click(sender, e)
    End Sub

    Private Sub btnExcluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcluir.Click
        If MySettingsEstaServidorHistorico = "S" Then
            MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If
        If OperacaoProibida Then
            MsgBox("Operação Não Permitida! Competência Selecionada JÁ se Encontra Fechada/Encerrada", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If
        If MsgBox("Deseja Excluir o Registro?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "MENSAGEM") = MsgBoxResult.No Then
            Exit Sub
        End If

        If Not RegistroDaTela().ExcluirRegistro Then MsgBox("Exclusão Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")
        btnRefresh_Click(sender, e)
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        LimpaTela()
        gp.Enabled = False
        dtg.DataSource = Nothing
        If ConnectionStringSPED.Trim.Length = 0 And MySettingsConnectionStringCENTRALIZADOR.Trim.Length = 0 Then Exit Sub
        RegistroDaTela().PopulaGrid(dtg)
    End Sub

    Private Sub dtg_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dtg.CellEnter
        If e.RowIndex < 0 Then Exit Sub

        Dim oRetencao As New R1300F(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED)
        oRetencao.Tabela = Tabela
        oRetencao.CaixaEntrada = CaixaEntrada
        oRetencao.Ano = dtpCompetencia.Value.Year
        oRetencao.Mes = dtpCompetencia.Value.Month
        oRetencao.Ind_Nat_Ret = dtg.Rows(e.RowIndex).Cells("IND_NAT_RET").Value.ToString.Trim
        ' The grid shows the period as MM/AAAA; the table keeps its six digits.
        oRetencao.Pr_Rec_ret = dtg.Rows(e.RowIndex).Cells("PR_REC_RET").Value.ToString.Replace("/", "").Trim
        If Not oRetencao.SelectRegistro Then Exit Sub

        Acao = "A"
        gp.Enabled = True
        cmbIND_NAT_RET.SelectedIndex = -1
        For i As Integer = 0 To cmbIND_NAT_RET.Items.Count - 1
            If Mid(cmbIND_NAT_RET.Items(i).ToString, 1, 2) = oRetencao.Ind_Nat_Ret Then cmbIND_NAT_RET.SelectedIndex = i
        Next
        txtPR_REC_RET.Text = Mid(oRetencao.Pr_Rec_ret, 1, 2) & "/" & Mid(oRetencao.Pr_Rec_ret, 3, 4)
        txtVL_RET_APU.Text = oRetencao.Vl_Ret_Apu.ToString("#,##0.00")
        txtVL_RET_DED.Text = oRetencao.Vl_Ret_Ded.ToString("#,##0.00")
        txtVL_RET_PER.Text = oRetencao.Vl_Ret_Per.ToString("#,##0.00")
        txtVL_RET_DCOMP.Text = oRetencao.Vl_Ret_Dcomp.ToString("#,##0.00")
        txtSLD_RET.Text = oRetencao.Sld_ret.ToString("#,##0.00")
        TrataCamposChave(True)
        btnExcluir.Enabled = True
    End Sub

    Private Sub FormataValores_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtVL_RET_APU.LostFocus, _
        txtVL_RET_DED.LostFocus, txtVL_RET_PER.LostFocus, txtVL_RET_DCOMP.LostFocus
        sender.Text = Funcoes.MyVal(sender.Text).ToString("#,##0.00")
        CalculaSaldo()
    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
        Me.Dispose()
    End Sub

    ''' <summary>The balance still to use: the amount withheld less what was deducted, refunded and compensated.</summary>
    Private Sub CalculaSaldo()
        Dim Saldo As Decimal = CDec(Funcoes.MyVal(txtVL_RET_APU.Text)) - CDec(Funcoes.MyVal(txtVL_RET_DED.Text)) _
                             - CDec(Funcoes.MyVal(txtVL_RET_PER.Text)) - CDec(Funcoes.MyVal(txtVL_RET_DCOMP.Text))
        txtSLD_RET.Text = Saldo.ToString("#,##0.00")
    End Sub

    ''' <summary>The entry the panel shows, in the table the menu chose, for the month picked.</summary>
    Private Function RegistroDaTela() As R1300F
        Return PreencheRegistro(New R1300F(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED))
    End Function

    ''' <summary>Copies the panel and the month picked into the entry.</summary>
    Private Function PreencheRegistro(ByVal oRetencao As R1300F) As R1300F
        oRetencao.Tabela = Tabela
        oRetencao.CaixaEntrada = CaixaEntrada
        oRetencao.Ano = dtpCompetencia.Value.Year
        oRetencao.Mes = dtpCompetencia.Value.Month
        oRetencao.Ind_Nat_Ret = Mid(cmbIND_NAT_RET.Text, 1, 2)
        oRetencao.Pr_Rec_ret = txtPR_REC_RET.Text.Replace("/", "").Trim
        oRetencao.Vl_Ret_Apu = CDec(Funcoes.MyVal(txtVL_RET_APU.Text))
        oRetencao.Vl_Ret_Ded = CDec(Funcoes.MyVal(txtVL_RET_DED.Text))
        oRetencao.Vl_Ret_Per = CDec(Funcoes.MyVal(txtVL_RET_PER.Text))
        oRetencao.Vl_Ret_Dcomp = CDec(Funcoes.MyVal(txtVL_RET_DCOMP.Text))
        oRetencao.Sld_ret = CDec(Funcoes.MyVal(txtSLD_RET.Text))
        Return oRetencao
    End Function

    ''' <summary>The first rule the panel breaks, as the message to show, or "" when it may be saved.</summary>
    Private Function Consistencias() As String
        If cmbIND_NAT_RET.SelectedIndex = -1 Then Return "Informe a Natureza da Retenção na Fonte!"
        Dim Periodo As String = txtPR_REC_RET.Text.Replace("/", "").Trim
        If Periodo.Length <> 6 OrElse Not IsNumeric(Periodo) OrElse Val(Mid(Periodo, 1, 2)) < 1 OrElse Val(Mid(Periodo, 1, 2)) > 12 Then
            Return "Informe o Período do Recebimento e da Retenção (MM/AAAA)!"
        End If
        If Funcoes.MyVal(txtVL_RET_APU.Text) = 0 Then Return "Informe o Valor Total da Retenção!"
        If Funcoes.MyVal(txtSLD_RET.Text) < 0 Then Return "Os Valores Utilizados Superam o Valor Total da Retenção!"
        Return ""
    End Function

    Private Sub LimpaTela()
        cmbIND_NAT_RET.SelectedIndex = -1
        txtPR_REC_RET.Text = ""
        txtVL_RET_APU.Text = ""
        txtVL_RET_DED.Text = ""
        txtVL_RET_PER.Text = ""
        txtVL_RET_DCOMP.Text = ""
        txtSLD_RET.Text = ""
        btnExcluir.Enabled = False
        btnSalvar.Enabled = True
    End Sub

    ''' <summary>The key fields (nature and period) can not change once an entry is loaded.</summary>
    Private Sub TrataCamposChave(ByVal Desabilita As Boolean)
        cmbIND_NAT_RET.Enabled = Not Desabilita
        txtPR_REC_RET.Enabled = Not Desabilita
    End Sub
End Class
