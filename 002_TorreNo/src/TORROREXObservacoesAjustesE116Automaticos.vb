''' <summary>
''' Windows form that lists, adds and deletes observation texts for the automatic E116 adjustments
''' of one competence month, each keyed by an origin-screen code. Load fixes the month: on the
''' historical server it uses the chosen exercise year, and otherwise the inbox's current
''' competence. It then fills the origin codes and reads the inbox record into RSCx. Changing the
''' month checks its status and sets OperacaoProibida, which blocks saving and deleting. After a
''' successful save or delete, the form sets HouveAlteracaoEmAlgumaObservacao, rebuilds the E116
''' records for origins 52, 53 and 54, and refreshes the grid.
''' </summary>
Public Class TORROREXObservacoesAjustesE116Automaticos

#Region "Variaveis Gerais"

    Private Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes

    ''' <summary>
    ''' Set to True by the month's ValueChanged handler when the competence status is not "A". Save,
    ''' delete and the E116 rebuild all refuse to act while it is True.
    ''' </summary>
    Private OperacaoProibida As Boolean = False

    ''' <summary>
    ''' First day of the inbox's current competence month; it is filled on load only when the
    ''' historical server is not in use.
    ''' </summary>
    Private CompetenciaInicial As Date

    ''' <summary>
    ''' These public settings must be assigned before the form loads, because Load copies them into
    ''' the connections and the date picker.
    ''' </summary>
    Public ConnectionStringSPED As String = ""

    Public CaixaEntrada As String = ""

    Public MySettingsConnectionStringMYGASGER As String = ""

    Public MySettingsConnectionStringCENTRALIZADOR As String = ""

    ''' <summary>
    ''' Compared with "S"; in that mode the historical database is in use, and New, Save and Delete
    ''' are blocked.
    ''' </summary>
    Public MySettingsEstaServidorHistorico As String = ""

    Public MySettingsExercicioEscolhido As String = ""

#End Region

#Region "Variaveis Ajustes"

    ''' <summary>
    ''' Inbox record; once Load has called SelectRegistro, it supplies Dt_vencimento and UF to the
    ''' E116 rebuild.
    ''' </summary>
    Dim RSCx As New TORROREXFuncoes.CaixaEntrada(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR)

    Dim DB As New OleDb.OleDbConnection

    Dim cmd As New OleDb.OleDbCommand

    Dim SQL As String = ""

    Dim RS As OleDb.OleDbDataReader

#End Region

#Region "Variaveis Banco de Dados"

    Private DataSet As New DataSet

    Private dtAdapter As New OleDb.OleDbDataAdapter

    ''' <summary>
    ''' Holds "I" after New and "A" after a grid row is entered; Consistencias checks for duplicates
    ''' only when it is "I".
    ''' </summary>
    Private Acao As String = ""

#End Region

#Region "Variaveis Públicas"

    ''' <summary>
    ''' Set to True after every successful save or delete, and never reset inside this form.
    ''' </summary>
    Public HouveAlteracaoEmAlgumaObservacao As Boolean = False

#End Region

    Private Sub TORROREXObservacoesAjustesE116Automaticos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Setting dtpCompetencia.Value below raises ValueChanged, so the month status check and a
        ' grid refresh can already run before the combo is filled.
        DB.ConnectionString = ConnectionStringSPED

        cmd.Connection = DB

        'ZERA PESQUISA E EXIBE ULTIMAS INSERIDAS
        If MySettingsEstaServidorHistorico = "S" And Val(MySettingsExercicioEscolhido) <> 0 Then
            ' CDate reads "01/01/" plus the year, so the month is pinned to the chosen exercise
            ' year and cannot leave it.
            dtpCompetencia.Value = CDate("01/01/" & MySettingsExercicioEscolhido)
            dtpCompetencia.MinDate = CDate("01/01/" & MySettingsExercicioEscolhido)
            dtpCompetencia.MaxDate = CDate("31/12/" & MySettingsExercicioEscolhido)
        Else
            Dim Ano As String = ""
            Dim Mes As String = ""
            Dim Competencia As New TORROREXFuncoes.TSPEDCompetencia(MySettingsConnectionStringCENTRALIZADOR)
            Competencia.CompetenciaAtual(Me.CaixaEntrada, Ano, Mes)
            ' Ano and Mes come back ByRef from CompetenciaAtual; for example, Mes "03" gives the
            ' first day of month 03 of that year.
            Me.CompetenciaInicial = CDate("01/" & Mes & "/" & Ano)
            dtpCompetencia.Value = Me.CompetenciaInicial
        End If

        'LOAD COMBO BOX ORIGEM TELA
        cmbOrigemTela.Items.Clear()
        ' The text before the first hyphen is the code stored as OrigemTela, and save, delete and
        ' grid matching all split on "-" to get it, for example "54".
        cmbOrigemTela.Items.Add("52-Diferencial de Alíquota  FECP (Origem Tela 52)")
        cmbOrigemTela.Items.Add("54-Diferencial de Alíquotas Uso e Consumo e Atívo (Origem Tela 53 e 54)")
        cmbOrigemTela.Items.Add("55-Adicional relatívo ao FECP (Origem Tela 55 e 56)")
        cmbOrigemTela.Items.Add("57-Fundo Orçamentário Temporário - FOT (Origem Tela 57)")
        cmbOrigemTela.Items.Add("59-Valor a Recolher do ICMS")


        'LE REGISTRO DO DATABASE CENTRALIZADOR: CAIXA DE ENTRADA
        'TODAS AS INFORMAEÇÕES DE TELA É CAPTURADA DA CAIXA DE ENTRADA
        '****EXCETO INFORMAÇÕES QUE SERÃO ALTERADAS NA PRÓPRIA TELA****

        RSCx.DB.ConnectionString = MySettingsConnectionStringCENTRALIZADOR

        RSCx.Identificacao = CaixaEntrada

        ' If the inbox record is not found, Load ends here without its own final refresh.
        If RSCx.SelectRegistro() = False Then
            Exit Sub
        End If

        btnRefresh_Click(sender, e)

    End Sub

    Private Sub txtCompetencia_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpCompetencia.ValueChanged

        ' Skips the status check while the SPED connection string is still empty, as it is before
        ' the form's settings are assigned.
        If ConnectionStringSPED.Trim.Length = 0 Then Exit Sub

        Dim Ano As String = Format(dtpCompetencia.Value.Year, "0000")

        Dim Mes As String = Format(dtpCompetencia.Value.Month, "00")

        ' Reset on every change, so moving back to an open month clears a block left by a closed
        ' one.
        OperacaoProibida = False

        Dim Competencia As New TORROREXFuncoes.TSPEDCompetencia(MySettingsConnectionStringCENTRALIZADOR)

        Dim CompetenciaCursor As String = ""

        Dim CompetenciaStatus As String = ""

        Dim CompetenciaInfo1 As String = ""

        Dim CompetenciaInfo2 As String = ""

        Competencia.RetornarStatusCompetencia(Me.CaixaEntrada, Ano, Mes, CompetenciaCursor, CompetenciaStatus, CompetenciaInfo1, CompetenciaInfo2)

        ' Any status other than "A" blocks edits, but the refresh below still runs, so the grid
        ' keeps listing that month's observations.
        If CompetenciaStatus <> "A" Then
            OperacaoProibida = True
            MsgBox("Competência " & dtpCompetencia.Text & " Já Fechada/Encerrada. Nenhum Valor Poderá Ser Calculado", MsgBoxStyle.Exclamation, "MENSAGEM")
        End If

        btnRefresh_Click(sender, e)

    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click

        Me.Close()

        Me.Dispose()

    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click

        ' A new helper is built on each refresh, with the year and month taken from the picker as
        ' "0000" and "00".
        Dim ObservacoesAjustes As New TORROREXFuncoes.ObservacoesAjustesE116Automaticos(Me.MySettingsConnectionStringMYGASGER, Me.MySettingsConnectionStringCENTRALIZADOR, Me.ConnectionStringSPED, Me.CaixaEntrada)

        ObservacoesAjustes.Ano = Format(dtpCompetencia.Value.Year, "0000")

        ObservacoesAjustes.Mes = Format(dtpCompetencia.Value.Month, "00")

        ObservacoesAjustes.PopulaGridObservacoesCadastradas(DataGridObservacoes)

        ObservacoesAjustes.FormataDataGridView(DataGridObservacoes)

        ' After every refresh the edit group is disabled again, so the user must pick a row or
        ' press New before saving.
        btnExcluir.Enabled = False

        gpObservacao.Enabled = False

        LimpaTela()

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

        If Not Me.Consistencias Then Exit Sub

        If MsgBox("Deseja Salvar o Registro?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "MENSAGEM") = MsgBoxResult.No Then Exit Sub

        'INSTANCIA CLASSE DE OBSERVACAO
        Dim Observacao As New TORROREXFuncoes.ObservacoesAjustesE116Automaticos(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)

        Observacao.Ano = Format(dtpCompetencia.Value.Year, "0000")
        Observacao.Mes = Format(dtpCompetencia.Value.Month, "00")
        ' For example, "55-Adicional relatívo ao FECP..." gives "55".
        Observacao.OrigemTela = cmbOrigemTela.Text.Split("-")(0).Trim
        Observacao.Observacao = txtObservacao.Text.Trim

        ' IncluirRegistro is called both for new rows and for rows being edited (Acao "A"); the
        ' form does not distinguish the two.
        If Not Observacao.IncluirRegistro Then
            MsgBox("Alteração Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")
        Else
            MsgBox("Alteração Efetuada com Sucesso!", MsgBoxStyle.Information, "Sucesso")

            HouveAlteracaoEmAlgumaObservacao = True

            'RECONSTITUI REGISTRO DE AJUSTE (VLR OUTROS-ORIGEM TELA 53 e 54)
            Me.ReconstituiRegistroE116OrigemTela53e54()

            btnRefresh_Click(sender, e)

        End If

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

        If cmbOrigemTela.Text.Length = 0 Then
            MsgBox("Nenhum registro selecionado para Exclusão!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        If MsgBox("Deseja Excluir o Registro?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "MENSAGEM") = MsgBoxResult.No Then Exit Sub

        'INSTANCIA CLASSE DE OBSERVACAO
        Dim Observacao As New TORROREXFuncoes.ObservacoesAjustesE116Automaticos(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)

        Observacao.Ano = Format(dtpCompetencia.Value.Year, "0000")
        Observacao.Mes = Format(dtpCompetencia.Value.Month, "00")
        ' Only the year, month and origin code identify the row to delete; the observation text is
        ' not sent.
        Observacao.OrigemTela = cmbOrigemTela.Text.Split("-")(0).Trim

        If Not Observacao.ExcluirRegistro Then
            MsgBox("Exclusão Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")
        Else
            MsgBox("Exclusão Efetuada com Sucesso!", MsgBoxStyle.Information, "Sucesso")

            HouveAlteracaoEmAlgumaObservacao = True

            'RECONSTITUI REGISTRO DE AJUSTE (VLR OUTROS-ORIGEM TELA 53 e 54)
            Me.ReconstituiRegistroE116OrigemTela53e54()

            btnRefresh_Click(sender, e)

        End If

    End Sub

    Private Sub DataGridObservacoes_CellEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridObservacoes.CellEnter

        ' A negative row index means the header row, which carries no data.
        If e.RowIndex < 0 Then Exit Sub

        gpObservacao.Enabled = True

        ' The origin code is locked while editing, so a save writes back to the same code as the
        ' selected row.
        cmbOrigemTela.Enabled = False

        Acao = "A"

        ' LimpaTela also disables Excluir, which is enabled again at the end once the row is
        ' loaded.
        LimpaTela()

        txtObservacao.Text = DataGridObservacoes.Rows(e.RowIndex).Cells("Observacao").Value.ToString

        Dim j As Integer

        For j = 0 To cmbOrigemTela.Items.Count - 1
            ' Finds the combo item whose code matches the row's OrigemTela; if none matches, the
            ' combo stays empty and Consistencias would reject a save.
            If cmbOrigemTela.Items(j).ToString.Split("-")(0).Trim = DataGridObservacoes.Rows(e.RowIndex).Cells("OrigemTela").Value.ToString Then
                cmbOrigemTela.SelectedIndex = j
                Exit For
            End If
        Next

        btnExcluir.Enabled = True

    End Sub

    Private Sub btnNovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNovo.Click

        If MySettingsEstaServidorHistorico = "S" Then
            MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        Acao = "I"

        gpObservacao.Enabled = True

        LimpaTela()

        cmbOrigemTela.Enabled = True

        cmbOrigemTela.Focus()

    End Sub

    Private Function Consistencias() As Boolean

        ' Returns False after showing the first failed check's message, and True only when every
        ' check passes.
        Consistencias = False

        If cmbOrigemTela.Text.Length = 0 Then
            MsgBox("Código do Ajuste (Origem Tela) é obrigatório", MsgBoxStyle.Information, "MENSAGEM")
            Exit Function
        End If

        If txtObservacao.Text.Trim.Length = 0 Then
            MsgBox("Observação não informada, verifique.", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Function
        End If

        If Acao = "I" Then

            ' For example, inserting "57" when any grid row already has OrigemTela 57 is rejected,
            ' so each month has at most one observation per code from this form.
            For Dt As Integer = 0 To DataGridObservacoes.Rows.Count - 1

                If cmbOrigemTela.Text.Split("-")(0).Trim = DataGridObservacoes.Rows(Dt).Cells("OrigemTela").Value.ToString.Trim Then
                    MsgBox("Observação para o Código do Ajuste (Origem Tela) " & cmbOrigemTela.Text.Split("-")(0).Trim & " já Cadastrado.", MsgBoxStyle.Exclamation, "MENSAGEM")
                    Exit Function
                End If

            Next

        End If

        Consistencias = True

    End Function

    Private Sub LimpaTela()

        cmbOrigemTela.SelectedIndex = -1

        txtObservacao.Text = ""

        btnExcluir.Enabled = False

    End Sub

    Public Sub ReconstituiRegistroE116OrigemTela53e54()

        ' The rebuild runs only for an open month whose inbox record has a due day and UF "RJ";
        ' otherwise nothing is recomputed.
        If Not OperacaoProibida And RSCx.Dt_vencimento.Trim.Length > 0 And RSCx.UF = "RJ" Then

            Dim Feriados As New Feriados(Me.MySettingsConnectionStringMYGASGER, Me.MySettingsConnectionStringCENTRALIZADOR)

            'E111
            Dim E111 As New TORROREXFuncoes.E111(Me.MySettingsConnectionStringMYGASGER, Me.MySettingsConnectionStringCENTRALIZADOR, Me.ConnectionStringSPED, CaixaEntrada)

            E111.MES = Format(dtpCompetencia.Value.Month, "00")
            E111.ANO = Format(dtpCompetencia.Value.Year, "0000")
            ' Dt_vencimento is joined with the month after the competence; for example, day "10"
            ' and competence month 03 give "10/04/yyyy", and a December competence rolls into
            ' January of the next year. The result then passes through RetornaVencimentoUtil.
            E111.DT_VCTO = Feriados.RetornaVencimentoUtil(CDate(RSCx.Dt_vencimento & "/" & Format(dtpCompetencia.Value.AddMonths(1), "MM/yyyy")))

            ' The first E111 instance rebuilds the adjustments for origins 53 and 54.
            E111.ReconstituiRegistroE116OrigemTela53e54()

            'RECONSTITUI REGISTRO DE AJUSTE (VLR OUTROS-ORIGEM TELA 52)
            Dim E111_52 As New TORROREXFuncoes.E111(Me.MySettingsConnectionStringMYGASGER, Me.MySettingsConnectionStringCENTRALIZADOR, Me.ConnectionStringSPED, Me.CaixaEntrada)

            E111_52.MES = Format(dtpCompetencia.Value.Month, "00")
            E111_52.ANO = Format(dtpCompetencia.Value.Year, "0000")
            ' The due date is computed the same way as above, so both rebuilds use the same date.
            E111_52.DT_VCTO = Feriados.RetornaVencimentoUtil(CDate(RSCx.Dt_vencimento & "/" & Format(dtpCompetencia.Value.AddMonths(1), "MM/yyyy")))

            ' A separate E111 instance rebuilds origin 52 for the same month and due date.
            E111_52.ReconstituiRegistroE116OrigemTela52()

        End If

    End Sub

End Class
