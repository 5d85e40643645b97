' Status bars on the form act as shortcuts into the ticket grid. Clicking one picks a status in
' cmbStatus, sets the five document-type filter checkboxes, reruns the query through
' btnRefresh_Click and switches to the grid tab. The six general bars turn every type filter on.
' The per-type bars turn all filters off and then check only the one matching the suffix of the
' bar's name. A separate handler passes the selected grid rows to TORROREXFuncoes.TSPED with a
' one-letter function code, after checking the current status filter, and two checkboxes narrow
' the bound DataView by text patterns in LogResultadoProcessamento.
Partial Public Class frmAppFilasTSped
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' One handler serves the six general bars and tells them apart at runtime by the control's
    ''' Name.
    ''' </summary>
    Private Sub barGeral_Click(ByVal sender As Object, ByVal e As EventArgs) Handles barPendente.Click, barAndamento.Click, barIntervencao.Click, barErro.Click, barBloqueado.Click, barCancelamento.Click

        ' sender is typed Object, so Value and name are resolved late bound. A bar whose Value is
        ' 0 leaves the filters and the grid untouched.
        Select Case sender.Value

            Case 0

                Exit Sub

        End Select

        Try

            Me.Cursor = Cursors.WaitCursor

            ' DoEvents lets the wait cursor paint before the refresh below blocks the UI thread.
            System.Windows.Forms.Application.DoEvents()

            ' The cases match the designer names as literal strings, so a renamed bar falls
            ' through every case and leaves cmbStatus as it was.
            Select Case sender.name
                Case Is = "barPendente"
                    ' FindString returns the index of the first item that starts with the text, or
                    ' -1 if none does, and -1 clears the combo's selection.
                    cmbStatus.SelectedIndex = cmbStatus.FindString("Pendente (1)")
                Case Is = "barAndamento"
                    cmbStatus.SelectedIndex = cmbStatus.FindString("Em Andamento (2)")
                Case Is = "barIntervencao"
                    cmbStatus.SelectedIndex = cmbStatus.FindString("Intervenção (4)")
                Case Is = "barErro"
                    cmbStatus.SelectedIndex = cmbStatus.FindString("Erro Processamento (5)")
                Case Is = "barBloqueado"
                    cmbStatus.SelectedIndex = cmbStatus.FindString("Bloqueado (6)")
                Case Is = "barCancelamento"
                    cmbStatus.SelectedIndex = cmbStatus.FindString("Remover Escrituração (7)")
            End Select

            ' A general bar covers all document types, so all five type filters are switched on
            ' before querying.
            chkFiltroECF.Checked = True
            chkFiltroXMLEnt.Checked = True
            chkFiltroXMLSai.Checked = True
            chkFiltroSAT.Checked = True
            chkFiltroNFC.Checked = True

            ' btnRefresh_Click is called directly and reads the combo and checkboxes set above, so
            ' those assignments must come first.
            btnRefresh_Click(btnRefresh, e)

            TabControl1.SelectedTab = tabGRID

        Catch ex As Exception

            ' Any exception from the refresh is shown in a message box; Finally then restores the
            ' cursor on both paths.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")

        Finally

            Me.Cursor = Cursors.Default

            System.Windows.Forms.Application.DoEvents()

        End Try

    End Sub

    ''' <summary>
    ''' The bar suffix maps to one filter: 2D to chkFiltroECF, 550 to chkFiltroXMLEnt, 551 to
    ''' chkFiltroXMLSai, 59 to chkFiltroSAT and 65 to chkFiltroNFC. The following four handlers use
    ''' the same mapping.
    ''' </summary>
    Private Sub barPendente_Click(ByVal sender As Object, ByVal e As EventArgs) Handles barPendente550.Click, barPendente59.Click, barPendente551.Click, barPendente65.Click, barPendente2D.Click

        Select Case sender.Value

            Case 0

                Exit Sub

        End Select

        Try

            Me.Cursor = Cursors.WaitCursor

            System.Windows.Forms.Application.DoEvents()

            cmbStatus.SelectedIndex = cmbStatus.FindString("Pendente (1)")

            ' All five filters are cleared first so that exactly one stays checked. For example,
            ' barPendente59 ends with only chkFiltroSAT checked. An unmatched name leaves all five
            ' unchecked.
            chkFiltroECF.Checked = False
            chkFiltroXMLEnt.Checked = False
            chkFiltroXMLSai.Checked = False
            chkFiltroSAT.Checked = False
            chkFiltroNFC.Checked = False

            Select Case sender.name
                Case Is = "barPendente2D"
                    chkFiltroECF.Checked = True
                Case Is = "barPendente550"
                    chkFiltroXMLEnt.Checked = True
                Case Is = "barPendente551"
                    chkFiltroXMLSai.Checked = True
                Case Is = "barPendente59"
                    chkFiltroSAT.Checked = True
                Case Is = "barPendente65"
                    chkFiltroNFC.Checked = True
            End Select

            btnRefresh_Click(btnRefresh, e)

            TabControl1.SelectedTab = tabGRID

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")

        Finally

            Me.Cursor = Cursors.Default

            System.Windows.Forms.Application.DoEvents()

        End Try

    End Sub

    ''' <summary>
    ''' Same flow as the pending bars, with status "Em Andamento (2)" selected.
    ''' </summary>
    Private Sub barAndamento_Click(ByVal sender As Object, ByVal e As EventArgs) Handles barAndamento550.Click, barAndamento551.Click, barAndamento59.Click, barAndamento65.Click, barAndamento2D.Click

        Select Case sender.Value

            Case 0

                Exit Sub

        End Select

        Try

            Me.Cursor = Cursors.WaitCursor

            System.Windows.Forms.Application.DoEvents()

            cmbStatus.SelectedIndex = cmbStatus.FindString("Em Andamento (2)")

            chkFiltroECF.Checked = False
            chkFiltroXMLEnt.Checked = False
            chkFiltroXMLSai.Checked = False
            chkFiltroSAT.Checked = False
            chkFiltroNFC.Checked = False

            Select Case sender.name
                Case Is = "barAndamento2D"
                    chkFiltroECF.Checked = True
                Case Is = "barAndamento550"
                    chkFiltroXMLEnt.Checked = True
                Case Is = "barAndamento551"
                    chkFiltroXMLSai.Checked = True
                Case Is = "barAndamento59"
                    chkFiltroSAT.Checked = True
                Case Is = "barAndamento65"
                    chkFiltroNFC.Checked = True
            End Select

            btnRefresh_Click(btnRefresh, e)

            TabControl1.SelectedTab = tabGRID

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")

        Finally

            Me.Cursor = Cursors.Default

            System.Windows.Forms.Application.DoEvents()

        End Try

    End Sub

    ''' <summary>
    ''' Same flow as the pending bars, with status "Intervenção (4)" selected.
    ''' </summary>
    Private Sub barIntervencao_Click(ByVal sender As Object, ByVal e As EventArgs) Handles barIntervencao550.Click, barIntervencao551.Click, barIntervencao59.Click, barIntervencao65.Click, barIntervencao2D.Click

        Select Case sender.Value

            Case 0

                Exit Sub

        End Select

        Try

            Me.Cursor = Cursors.WaitCursor

            System.Windows.Forms.Application.DoEvents()

            cmbStatus.SelectedIndex = cmbStatus.FindString("Intervenção (4)")

            chkFiltroECF.Checked = False
            chkFiltroXMLEnt.Checked = False
            chkFiltroXMLSai.Checked = False
            chkFiltroSAT.Checked = False
            chkFiltroNFC.Checked = False

            Select Case sender.name
                Case Is = "barIntervencao2D"
                    chkFiltroECF.Checked = True
                Case Is = "barIntervencao550"
                    chkFiltroXMLEnt.Checked = True
                Case Is = "barIntervencao551"
                    chkFiltroXMLSai.Checked = True
                Case Is = "barIntervencao59"
                    chkFiltroSAT.Checked = True
                Case Is = "barIntervencao65"
                    chkFiltroNFC.Checked = True
            End Select

            btnRefresh_Click(btnRefresh, e)

            TabControl1.SelectedTab = tabGRID

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")

        Finally

            Me.Cursor = Cursors.Default

            System.Windows.Forms.Application.DoEvents()

        End Try

    End Sub

    ''' <summary>
    ''' Same flow as the pending bars, with status "Erro Processamento (5)" selected.
    ''' </summary>
    Private Sub barErro_Click(ByVal sender As Object, ByVal e As EventArgs) Handles barErro550.Click, barErro551.Click, barErro59.Click, barErro65.Click, barErro2D.Click

        Select Case sender.Value

            Case 0

                Exit Sub

        End Select

        Try

            Me.Cursor = Cursors.WaitCursor

            System.Windows.Forms.Application.DoEvents()

            cmbStatus.SelectedIndex = cmbStatus.FindString("Erro Processamento (5)")

            chkFiltroECF.Checked = False
            chkFiltroXMLEnt.Checked = False
            chkFiltroXMLSai.Checked = False
            chkFiltroSAT.Checked = False
            chkFiltroNFC.Checked = False

            Select Case sender.name
                Case Is = "barErro2D"
                    chkFiltroECF.Checked = True
                Case Is = "barErro550"
                    chkFiltroXMLEnt.Checked = True
                Case Is = "barErro551"
                    chkFiltroXMLSai.Checked = True
                Case Is = "barErro59"
                    chkFiltroSAT.Checked = True
                Case Is = "barErro65"
                    chkFiltroNFC.Checked = True
            End Select

            btnRefresh_Click(btnRefresh, e)

            TabControl1.SelectedTab = tabGRID

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")

        Finally

            Me.Cursor = Cursors.Default

            System.Windows.Forms.Application.DoEvents()

        End Try

    End Sub

    ''' <summary>
    ''' Same flow as the pending bars, with status "Bloqueado (6)" selected.
    ''' </summary>
    Private Sub barBloqueado_Click(ByVal sender As Object, ByVal e As EventArgs) Handles barBloqueado550.Click, barBloqueado551.Click, barBloqueado59.Click, barBloqueado65.Click, barBloqueado2D.Click

        Select Case sender.Value

            Case 0

                Exit Sub

        End Select

        Try

            Me.Cursor = Cursors.WaitCursor

            System.Windows.Forms.Application.DoEvents()

            cmbStatus.SelectedIndex = cmbStatus.FindString("Bloqueado (6)")

            chkFiltroECF.Checked = False
            chkFiltroXMLEnt.Checked = False
            chkFiltroXMLSai.Checked = False
            chkFiltroSAT.Checked = False
            chkFiltroNFC.Checked = False

            Select Case sender.name
                Case Is = "barBloqueado2D"
                    chkFiltroECF.Checked = True
                Case Is = "barBloqueado550"
                    chkFiltroXMLEnt.Checked = True
                Case Is = "barBloqueado551"
                    chkFiltroXMLSai.Checked = True
                Case Is = "barBloqueado59"
                    chkFiltroSAT.Checked = True
                Case Is = "barBloqueado65"
                    chkFiltroNFC.Checked = True
            End Select

            btnRefresh_Click(btnRefresh, e)

            TabControl1.SelectedTab = tabGRID

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")

        Finally

            Me.Cursor = Cursors.Default

            System.Windows.Forms.Application.DoEvents()

        End Try

    End Sub

    ''' <summary>
    ''' Three buttons share this handler, and each becomes a function code:
    ''' btnReenviarStatusPendente gives "A", btnExcluirTickets gives "D" and cmbPassarCorretos gives
    ''' "K". Each is allowed only under a specific status filter.
    ''' </summary>
    Private Sub btnReenviarStatusPendente_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnReenviarStatusPendente.Click, cmbPassarCorretos.Click, btnExcluirTickets.Click

        Dim strMsg As String = ""
        Dim strFuncao As String = ""

        If sender.name = "btnReenviarStatusPendente" Then

            ' Resending is refused only when the status is none of 4, 5, 6 or 7 and Val of
            ' txtTicket is zero. A non-zero ticket number therefore skips the status check:
            ' "Pendente (1)" with ticket 123 passes, while text that Val reads as 0 does not.
            If cmbStatus.Text <> "Erro Processamento (5)" And cmbStatus.Text <> "Bloqueado (6)" And cmbStatus.Text <> "Intervenção (4)" And cmbStatus.Text <> "Remover Escrituração (7)" And Val(txtTicket.Text) = 0 Then

                MsgBox("Opção Válida apenas para Tickets Filtrados Exclusivamente com o Status 'Erro Processamento' ou 'Bloqueado'", MsgBoxStyle.Exclamation, "MENSAGEM")

                Exit Sub

            End If

            ' Resending leaves strMsg empty, so no confirmation is asked later.
            strFuncao = "A"

        ElseIf sender.name = "btnExcluirTickets" Then

            ' Deleting requires the grid to be filtered on "Bloqueado (6)" exactly, compared
            ' against the combo's text.
            If cmbStatus.Text <> "Bloqueado (6)" Then

                MsgBox("Opção Válida apenas para Tickets Filtrados Exclusivamente com o Status 'Bloqueado'", MsgBoxStyle.Exclamation, "MENSAGEM")

                Exit Sub

            End If

            strMsg = "Deseja EXCLUIR DEFINITIVAMENTE os Tickets Selecionados ?"

            strFuncao = "D"

        ElseIf sender.name = "cmbPassarCorretos" Then

            ' Passing requires the "Intervenção (4)" filter.
            If cmbStatus.Text <> "Intervenção (4)" Then

                MsgBox("Opção Válida apenas para Tickets Filtrados Exclusivamente com o Status 'Interveção'", MsgBoxStyle.Exclamation, "MENSAGEM")

                Exit Sub

            End If

            strMsg = "Deseja PASSAR DEFINITIVAMENTE os Tickets Selecionados ?"

            strFuncao = "K"

        End If

        ' Row selection is checked after the status guard and before any confirmation, so the user
        ' is never asked about an empty selection.
        If DataGridView1.SelectedRows.Count = 0 Then

            MsgBox("Não Existem Tickets Selecionados na GRID para Processamento!", MsgBoxStyle.Exclamation, "MENSAGEM")

            Exit Sub

        End If

        ' Only the delete and pass actions set strMsg, so only they ask Yes/No before processing.
        If strMsg.Length <> 0 Then

            If MsgBox(strMsg, MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then

                Exit Sub

            End If

        End If

        Me.Cursor = Cursors.WaitCursor

        System.Windows.Forms.Application.DoEvents()

        Dim objTSPED As New TORROREXFuncoes.TSPED

        Try

            ' The grid itself, the function code and the status text are all passed on. A False
            ' result ends the handler with no refresh and no completion message here.
            If Not objTSPED.ReenviarTicketStatusPendente(Diversos.ConnectionStringDB2, DataGridView1, strFuncao, cmbStatus.Text) Then

                Me.Cursor = Cursors.Default

                Exit Sub

            End If

        Catch ex As Exception

            ' On an exception the grid is not refreshed, so it still shows the rows as they were
            ' before the call.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")

            Me.Cursor = Cursors.Default

            Exit Sub

        End Try

        Me.Cursor = Cursors.Default

        ' The refresh reloads the grid before the success message, so processed rows already show
        ' their new state when the user reads it.
        btnRefresh_Click(btnRefresh, e)

        MsgBox("Processamento Concluído!", MsgBoxStyle.Information, "MENSAGEM")

    End Sub

    ''' <summary>
    ''' Both checkboxes share this handler. It filters the DataView bound to the grid in place
    ''' rather than querying again.
    ''' </summary>
    Private Sub btnEsconderErrosProcessamento_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles btnEsconderErrosDeExecucaoNoServidor.CheckedChanged, btnEsconderErrosDeDados.CheckedChanged

        Dim dv As New DataView
        Dim strWhere As String

        dv = DataGridView1.DataSource

        ' With nothing bound yet there is nothing to filter.
        If dv Is Nothing Then

            Exit Sub

        End If

        ' Four combinations: both off clears the filter, both on keeps only empty logs, and each
        ' single box keeps or drops the server-error patterns.
        If btnEsconderErrosDeDados.Checked = False And btnEsconderErrosDeExecucaoNoServidor.Checked = False Then

            ' The filter is reassigned only when one is set, which avoids re-filtering an already
            ' unfiltered view.
            If dv.RowFilter.Trim.Length <> 0 Then

                dv.RowFilter = ""

            End If

        ElseIf btnEsconderErrosDeExecucaoNoServidor.Checked = True And btnEsconderErrosDeDados.Checked Then

            ' With both boxes checked, only rows whose log is empty remain.
            dv.RowFilter = "LogResultadoProcessamento = ''"

        ElseIf btnEsconderErrosDeDados.Checked Then

            dv.RowFilter = "  "

            strWhere = ""

            ' These six patterns define a server execution error. Hiding data errors keeps only
            ' rows matching one of them, and rows with an empty log. The list must stay identical
            ' to the negated one below.
            strWhere = strWhere & " LogResultadoProcessamento like '%deadlocked%'"
            strWhere = strWhere & " OR LogResultadoProcessamento like '%Constraint%'"
            strWhere = strWhere & " OR LogResultadoProcessamento like '%timeout%'"
            strWhere = strWhere & " OR LogResultadoProcessamento like '%result code%'"
            strWhere = strWhere & " OR LogResultadoProcessamento like '%ConnectionRead%'"
            strWhere = strWhere & " OR LogResultadoProcessamento like '%ConnectionOpen%'"
            strWhere = strWhere & " OR LogResultadoProcessamento = ''"
            strWhere = strWhere & " "

            ' The terms are joined by OR, so a row stays if any pattern matches. "Transaction was
            ' deadlocked" is kept and "invalid value" is hidden. LIKE here follows the table's
            ' case-sensitivity setting.
            dv.RowFilter = strWhere

        ElseIf btnEsconderErrosDeExecucaoNoServidor.Checked Then

            ' The negated patterns are joined by AND, so a row is hidden if it matches any of
            ' them. An empty log matches none of them and stays, while "timeout expired" is
            ' removed.
            dv.RowFilter = "LogResultadoProcessamento not like '%deadlocked%' AND LogResultadoProcessamento not like '%Constraint%' AND LogResultadoProcessamento not like '%timeout%' AND LogResultadoProcessamento not like '%result code%' AND LogResultadoProcessamento not like '%ConnectionRead%' AND LogResultadoProcessamento not like '%ConnectionOpen%'"

        End If

    End Sub

End Class
