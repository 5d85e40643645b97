' Click handlers on the form's status bars and action buttons turn one click into a filter state:
' a status entry in cmbStatus plus the five chkFiltro checkboxes. They then call btnRefresh_Click
' to reload DataGridView1 and switch to tabGRID. barGeral_Click picks a status and turns all five
' checkboxes on, while the per-status handlers turn all five off and re-enable only the one
' matching the clicked bar's name suffix. btnReenviarStatusPendente_Click checks that the current
' cmbStatus text suits the chosen action, then hands the grid and a one-letter code to
' TSPED.ReenviarTicketStatusPendente and refreshes. The CheckedChanged handler filters the loaded
' DataView in memory by LogResultadoProcessamento without reloading.
Partial Public Class frmAppFilasTSped_Preto
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared by six bars, with each sender name picking one cmbStatus entry; barCancelamento
    ''' selects "Remover Escrituração (7)". FindString matches from the start of the item text,
    ''' ignoring case, and returns -1 when nothing matches, which leaves the combo with no
    ''' selection.
    ''' </summary>
    Private Sub barGeral_Click(sender As Object, e As EventArgs) Handles barPendente.Click, barErro.Click, barIntervencao.Click, barAndamento.Click, barBloqueado.Click, barCancelamento.Click

        ' sender is Object, so Value and name are resolved late at run time; a clicked control
        ' whose Value is 0 is ignored, with no refresh and no cursor change.
        If sender.Value = 0 Then
            Exit Sub
        End If

        ' Any failure shows its message and ends the handler. The Finally block still restores
        ' the cursor.
        Try
            'campos da tela
            Cursor = Cursors.WaitCursor
            ' DoEvents lets the wait cursor paint before the refresh keeps the UI thread busy.
            Application.DoEvents()

            If sender.name = "barPendente" Then
                cmbStatus.SelectedIndex = cmbStatus.FindString("Pendente (1)")

            ElseIf sender.name = "barAndamento" Then
                cmbStatus.SelectedIndex = cmbStatus.FindString("Em Andamento (2)")

            ElseIf sender.name = "barIntervencao" Then
                cmbStatus.SelectedIndex = cmbStatus.FindString("Intervenção (4)")

            ElseIf sender.name = "barErro" Then
                cmbStatus.SelectedIndex = cmbStatus.FindString("Erro Processamento (5)")

            ElseIf sender.name = "barBloqueado" Then
                cmbStatus.SelectedIndex = cmbStatus.FindString("Bloqueado (6)")

            ElseIf sender.name = "barCancelamento" Then
                cmbStatus.SelectedIndex = cmbStatus.FindString("Remover Escrituração (7)")

            End If

            ' All five source filters are switched on, so this path refreshes every type for the
            ' chosen status; the per-type handlers below narrow this to one.
            chkFiltroECF.Checked = True
            chkFiltroXMLEnt.Checked = True
            chkFiltroXMLSai.Checked = True
            chkFiltroSAT.Checked = True
            chkFiltroNFC.Checked = True

            ' The refresh handler is called directly, and only after every filter control has been
            ' set, so it runs against the complete new filter state rather than a partial one.
            btnRefresh_Click(btnRefresh, e)

            ' The grid tab is shown only if the refresh returned without throwing; an exception
            ' skips this and goes to the Catch.
            TabControl1.SelectedTab = tabGRID

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Finally
            'campos da tela
            Cursor = Cursors.Default
            ' Finally runs on both paths, including the Exit Sub in Catch, so this handler does
            ' not leave the wait cursor behind.
            Application.DoEvents()

        End Try


    End Sub

    ''' <summary>
    ''' Handles the five per-type Pendente bars. The status is fixed to "Pendente (1)", and the
    ''' sender's name suffix then chooses the single checkbox left on; for example, barPendente550
    ''' leaves only chkFiltroXMLEnt checked.
    ''' </summary>
    Private Sub barPendente_Click(sender As Object, e As EventArgs) Handles barPendente65.Click, barPendente59.Click, barPendente551.Click, barPendente550.Click, barPendente2D.Click

        If sender.Value = 0 Then
            Exit Sub
        End If

        Try
            'campos da tela
            Cursor = Cursors.WaitCursor
            Application.DoEvents()

            cmbStatus.SelectedIndex = cmbStatus.FindString("Pendente (1)")

            ' Clearing all five first means exactly one checkbox ends up on, because each of the
            ' five handled names matches one branch below, whatever state an earlier click left
            ' behind.
            chkFiltroECF.Checked = False
            chkFiltroXMLEnt.Checked = False
            chkFiltroXMLSai.Checked = False
            chkFiltroSAT.Checked = False
            chkFiltroNFC.Checked = False

            If sender.name = "barPendente2D" Then
                chkFiltroECF.Checked = True

            ElseIf sender.name = "barPendente550" Then
                chkFiltroXMLEnt.Checked = True

            ElseIf sender.name = "barPendente551" Then
                chkFiltroXMLSai.Checked = True

            ElseIf sender.name = "barPendente59" Then
                chkFiltroSAT.Checked = True

            ElseIf sender.name = "barPendente65" Then
                chkFiltroNFC.Checked = True

            End If

            btnRefresh_Click(btnRefresh, e)

            TabControl1.SelectedTab = tabGRID

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Finally
            'campos da tela
            Cursor = Cursors.Default
            Application.DoEvents()

        End Try

    End Sub

    ''' <summary>
    ''' Same pattern as the Pendente handler, with status "Em Andamento (2)"; for example,
    ''' barAndamento2D leaves only chkFiltroECF checked before the refresh.
    ''' </summary>
    Private Sub barAndamento_Click(sender As Object, e As EventArgs) Handles barAndamento2D.Click, barAndamento65.Click, barAndamento59.Click, barAndamento551.Click, barAndamento550.Click

        If sender.Value = 0 Then
            Exit Sub
        End If

        Try
            'campos da tela
            Cursor = Cursors.WaitCursor
            Application.DoEvents()

            cmbStatus.SelectedIndex = cmbStatus.FindString("Em Andamento (2)")

            chkFiltroECF.Checked = False
            chkFiltroXMLEnt.Checked = False
            chkFiltroXMLSai.Checked = False
            chkFiltroSAT.Checked = False
            chkFiltroNFC.Checked = False

            If sender.name = "barAndamento2D" Then
                chkFiltroECF.Checked = True

            ElseIf sender.name = "barAndamento550" Then
                chkFiltroXMLEnt.Checked = True

            ElseIf sender.name = "barAndamento551" Then
                chkFiltroXMLSai.Checked = True

            ElseIf sender.name = "barAndamento59" Then
                chkFiltroSAT.Checked = True

            ElseIf sender.name = "barAndamento65" Then
                chkFiltroNFC.Checked = True

            End If

            btnRefresh_Click(btnRefresh, e)

            TabControl1.SelectedTab = tabGRID

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Finally
            'campos da tela
            Cursor = Cursors.Default
            Application.DoEvents()

        End Try

    End Sub

    ''' <summary>
    ''' Same pattern, with status "Intervenção (4)"; for example, barIntervencao59 leaves only
    ''' chkFiltroSAT checked.
    ''' </summary>
    Private Sub barIntervencao_Click(sender As Object, e As EventArgs) Handles barIntervencao2D.Click, barIntervencao65.Click, barIntervencao59.Click, barIntervencao551.Click, barIntervencao550.Click

        If sender.Value = 0 Then
            Exit Sub
        End If

        Try
            'campos da tela
            Cursor = Cursors.WaitCursor
            Application.DoEvents()

            cmbStatus.SelectedIndex = cmbStatus.FindString("Intervenção (4)")

            chkFiltroECF.Checked = False
            chkFiltroXMLEnt.Checked = False
            chkFiltroXMLSai.Checked = False
            chkFiltroSAT.Checked = False
            chkFiltroNFC.Checked = False

            If sender.name = "barIntervencao2D" Then
                chkFiltroECF.Checked = True

            ElseIf sender.name = "barIntervencao550" Then
                chkFiltroXMLEnt.Checked = True

            ElseIf sender.name = "barIntervencao551" Then
                chkFiltroXMLSai.Checked = True

            ElseIf sender.name = "barIntervencao59" Then
                chkFiltroSAT.Checked = True

            ElseIf sender.name = "barIntervencao65" Then
                chkFiltroNFC.Checked = True

            End If

            btnRefresh_Click(btnRefresh, e)

            TabControl1.SelectedTab = tabGRID

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Finally
            'campos da tela
            Cursor = Cursors.Default
            Application.DoEvents()

        End Try

    End Sub

    ''' <summary>
    ''' Same pattern, with status "Erro Processamento (5)"; for example, barErro551 leaves only
    ''' chkFiltroXMLSai checked.
    ''' </summary>
    Private Sub barErro_Click(sender As Object, e As EventArgs) Handles barErro2D.Click, barErro65.Click, barErro59.Click, barErro551.Click, barErro550.Click

        If sender.Value = 0 Then
            Exit Sub
        End If

        Try
            'campos da tela
            Cursor = Cursors.WaitCursor
            Application.DoEvents()

            cmbStatus.SelectedIndex = cmbStatus.FindString("Erro Processamento (5)")

            chkFiltroECF.Checked = False
            chkFiltroXMLEnt.Checked = False
            chkFiltroXMLSai.Checked = False
            chkFiltroSAT.Checked = False
            chkFiltroNFC.Checked = False

            If sender.name = "barErro2D" Then
                chkFiltroECF.Checked = True

            ElseIf sender.name = "barErro550" Then
                chkFiltroXMLEnt.Checked = True

            ElseIf sender.name = "barErro551" Then
                chkFiltroXMLSai.Checked = True

            ElseIf sender.name = "barErro59" Then
                chkFiltroSAT.Checked = True

            ElseIf sender.name = "barErro65" Then
                chkFiltroNFC.Checked = True

            End If

            btnRefresh_Click(btnRefresh, e)

            TabControl1.SelectedTab = tabGRID

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Finally
            'campos da tela
            Cursor = Cursors.Default
            Application.DoEvents()

        End Try

    End Sub

    ''' <summary>
    ''' Same pattern, with status "Bloqueado (6)"; for example, barBloqueado65 leaves only
    ''' chkFiltroNFC checked.
    ''' </summary>
    Private Sub barBloqueado_Click(sender As Object, e As EventArgs) Handles barBloqueado2D.Click, barBloqueado65.Click, barBloqueado59.Click, barBloqueado551.Click, barBloqueado550.Click

        If sender.Value = 0 Then
            Exit Sub
        End If

        Try
            'campos da tela
            Cursor = Cursors.WaitCursor
            Application.DoEvents()

            cmbStatus.SelectedIndex = cmbStatus.FindString("Bloqueado (6)")

            chkFiltroECF.Checked = False
            chkFiltroXMLEnt.Checked = False
            chkFiltroXMLSai.Checked = False
            chkFiltroSAT.Checked = False
            chkFiltroNFC.Checked = False

            If sender.name = "barBloqueado2D" Then
                chkFiltroECF.Checked = True

            ElseIf sender.name = "barBloqueado550" Then
                chkFiltroXMLEnt.Checked = True

            ElseIf sender.name = "barBloqueado551" Then
                chkFiltroXMLSai.Checked = True

            ElseIf sender.name = "barBloqueado59" Then
                chkFiltroSAT.Checked = True

            ElseIf sender.name = "barBloqueado65" Then
                chkFiltroNFC.Checked = True

            End If

            btnRefresh_Click(btnRefresh, e)

            TabControl1.SelectedTab = tabGRID

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Finally
            'campos da tela
            Cursor = Cursors.Default
            Application.DoEvents()

        End Try

    End Sub

    ''' <summary>
    ''' One handler for three buttons. The sender name sets XTipoStatus to "A", "D" or "K", the code
    ''' passed on to ReenviarTicketStatusPendente, and for D and K it also sets the confirmation
    ''' text XTipo.
    ''' </summary>
    Private Sub btnReenviarStatusPendente_Click(sender As Object, e As EventArgs) Handles btnReenviarStatusPendente.Click,
        btnExcluirTickets.Click, cmbPassarCorretos.Click

        Dim XTipoStatus As String = ""
        Dim XTipo As String = ""

        If sender.name = "btnReenviarStatusPendente" Then

            ' VB And evaluates every operand, and the block runs only when all hold: the status is
            ' none of the four listed and the Val of txtTicket is 0. A nonzero ticket such as
            ' "123" lets the resend through whatever status is shown, while non-numeric text such
            ' as "abc" gives Val 0.
            If cmbStatus.Text <> "Erro Processamento (5)" And cmbStatus.Text <> "Bloqueado (6)" _
                            And cmbStatus.Text <> "Intervenção (4)" And cmbStatus.Text <> "Remover Escrituração (7)" And Val(txtTicket.Text) = 0 Then

                MsgBox("Opção Válida apenas para Tickets Filtrados Exclusivamente com o Status 'Erro Processamento' ou 'Bloqueado'", _
                   MsgBoxStyle.Exclamation, "MENSAGEM")

                Exit Sub

            End If

            ' XTipo stays empty here, so the resend action skips the Yes/No confirmation.
            XTipoStatus = "A"

        ElseIf sender.name = "btnExcluirTickets" Then

            If cmbStatus.Text <> "Bloqueado (6)" Then
                MsgBox("Opção Válida apenas para Tickets Filtrados Exclusivamente com o Status 'Bloqueado'", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Sub
            End If
            XTipo = "Deseja EXCLUIR DEFINITIVAMENTE os Tickets Selecionados ?"
            XTipoStatus = "D"

        ElseIf sender.name = "cmbPassarCorretos" Then

            If cmbStatus.Text <> "Intervenção (4)" Then
                MsgBox("Opção Válida apenas para Tickets Filtrados Exclusivamente com o Status 'Interveção'", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Sub
            End If
            XTipo = "Deseja PASSAR DEFINITIVAMENTE os Tickets Selecionados ?"
            XTipoStatus = "K"

        End If

        ' Checked after the status tests, so a wrong status is reported before an empty selection.
        If DataGridView1.SelectedRows.Count = 0 Then
            MsgBox("Não Existem Tickets Selecionados na GRID para Processamento!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        ' Only the D and K actions ask for confirmation; answering No ends the handler before the
        ' cursor changes.
        If XTipo.Length <> 0 Then
            If MsgBox(XTipo, MsgBoxStyle.YesNo + MsgBoxStyle.Question, "MENSAGEM") = MsgBoxResult.No Then
                Exit Sub
            End If
        End If

        Cursor = Cursors.WaitCursor
        Application.DoEvents()

        Dim TSPED As New TORROREXFuncoes.TSPED

        Try

            ' The whole DataGridView1 is passed, along with the connection string, the code and
            ' the current status text. A False result ends quietly, with no refresh and no
            ' completion message.
            If TSPED.ReenviarTicketStatusPendente(Diversos.ConnectionStringDB2, DataGridView1, XTipoStatus, cmbStatus.Text) = False Then
                Cursor = Cursors.Default
                Exit Sub
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Cursor = Cursors.Default
            Exit Sub
        End Try

        Cursor = Cursors.Default

        ' Reached only after a True result, so the grid is reloaded before the completion message
        ' and never after a failed call.
        btnRefresh_Click(btnRefresh, e)

        MsgBox("Processamento Concluído!", MsgBoxStyle.Information, "MENSAGEM")

    End Sub

    ''' <summary>
    ''' Filters the grid's current DataView in memory. The two toggles give four cases: neither
    ''' clears the filter, both keep only empty logs, data-only keeps the pattern list below, and
    ''' server-only keeps rows matching none of those patterns.
    ''' </summary>
    Private Sub btnEsconderErrosProcessamento_CheckedChanged(sender As Object, e As EventArgs) Handles btnEsconderErrosDeDados.CheckedChanged, btnEsconderErrosDeExecucaoNoServidor.CheckedChanged

        Dim vs2 As New System.Data.DataView()

        vs2 = DataGridView1.DataSource

        ' A grid not yet bound to data gives Nothing here, and the toggles then have no effect.
        If vs2 Is Nothing Then
            Exit Sub
        End If

        Dim XSelect As String

        If btnEsconderErrosDeDados.Checked = False And btnEsconderErrosDeExecucaoNoServidor.Checked = False Then

            ' The length is used as a Boolean, so any nonzero length clears the filter and an
            ' already empty filter is left untouched.
            If vs2.RowFilter.Trim.Length Then
                vs2.RowFilter = ""
            End If

        Else
            If btnEsconderErrosDeExecucaoNoServidor.Checked = True And btnEsconderErrosDeDados.Checked = True Then
                ' With both toggles on, only rows whose log is empty remain visible.
                vs2.RowFilter = "LogResultadoProcessamento = ''"

            ElseIf btnEsconderErrosDeDados.Checked = True Then

                vs2.RowFilter = "  "

                XSelect = ""
                ' Hiding data errors keeps only rows whose log matches one of these server-side
                ' patterns. Rows with an empty log stay visible as well.
                XSelect &= " LogResultadoProcessamento like '%deadlocked%'"
                XSelect &= " OR LogResultadoProcessamento like '%Constraint%'"
                XSelect &= " OR LogResultadoProcessamento like '%timeout%'"
                XSelect &= " OR LogResultadoProcessamento like '%result code%'"

                XSelect &= " OR LogResultadoProcessamento like '%ConnectionRead%'"
                XSelect &= " OR LogResultadoProcessamento like '%ConnectionOpen%'"
                XSelect &= " OR LogResultadoProcessamento = ''"
                XSelect &= " "
                vs2.RowFilter = XSelect

            ElseIf btnEsconderErrosDeExecucaoNoServidor.Checked = True Then


                ' The inverse of the data-errors list: rows whose log contains none of the six
                ' patterns stay visible, and that includes rows with an empty log.
                vs2.RowFilter = "LogResultadoProcessamento not like '%deadlocked%' AND LogResultadoProcessamento not like '%Constraint%' " &
                        "AND LogResultadoProcessamento not like '%timeout%' AND LogResultadoProcessamento not like '%result code%' " &
                        "AND LogResultadoProcessamento not like '%ConnectionRead%' AND LogResultadoProcessamento not like '%ConnectionOpen%'"

            End If


        End If
    End Sub

End Class
