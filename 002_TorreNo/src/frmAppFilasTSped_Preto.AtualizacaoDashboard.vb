' Refreshes the ticket-queue dashboard when its refresh button is clicked. It locks the refresh
' controls and queries ticket counts by status and model to fill one set of progress bars. It then
' queries the ranked inboxes, keeps only those the user is permitted to see, and fills a second,
' ranked set of bars. While rows are read, the bars' Value properties serve as running totals;
' each Maximum is first raised far above any count and then cut to its group's total, so every bar
' shows its share. Operator logins also have their inbox combo reselected. The Finally block
' re-enables the controls and passes timer handling to ResetTimerDashBoard.
Imports TORROREXFuncoes

Partial Public Class frmAppFilasTSped_Preto

    ''' <summary>
    ''' The whole refresh runs synchronously on the UI thread. An exception at any step lands in the
    ''' Catch, and the Finally restores everything this handler disables.
    ''' </summary>
    Private Sub btnRefreshDashboard_Click(sender As Object, e As EventArgs) Handles btnRefreshDashboard.Click
        ' The timer is stopped first so that a tick cannot start a second refresh while this one
        ' runs, including during the DoEvents call below. This handler never starts it again; that
        ' is left to ResetTimerDashBoard in the Finally.
        TimerDashboard.Stop()
        TimerDashboard.Enabled = False

        ' Disabling the button and the auto-refresh settings blocks re-entry and interval changes
        ' during the refresh. All three are re-enabled in the Finally on success and failure
        ' alike.
        btnRefreshDashboard.Enabled = False

        chkHabilitarAutoRefreshDashTicketTSPED.Enabled = False
        txtMinutosAutoRefreshDashTicketTSPED.Enabled = False

        AtualizaMsgStatusDashboard("Em processamento ...")
        ' DoEvents lets the status text paint before the blocking database calls. Other queued UI
        ' messages also run at this point, which is why the controls above must already be
        ' disabled.
        Application.DoEvents()

        Try
            ' The per-category totals are summed from the bar values after the loop. QtdeTickets
            ' holds the ranked-inbox total, and TotalTicket holds the sum of the six status
            ' totals, cancelled included.
            Dim QtdeTicketsAguardandoIntervencao As Long, _
                QtdeTicketsAndamento As Long, _
                    QtdeTicketsPendentes As Long, _
                        QtdeTicketsCancelados As Long, _
                            QtdeTicketsComErro As Long, _
                                QtdeTicketsBloqueados As Long, _
                                    QtdeTickets As Long, _
                                        TotalTicket As Long

            ' Models that are counted only when IND_OPER is "0". The code searches this list with
            ' IndexOf, which is a substring search over the pipe-joined text, so "08" matches at
            ' position 9, and any code that occurs anywhere inside this text is treated as a
            ' member.
            Dim strIN_COD_MOD As String = "01|06|07|08|21|22|28|29"

            ' Every bar, label and count is cleared before querying. If a later step throws, the
            ' dashboard keeps only what was filled after this point.
            barPendente.Value = 0
            barAndamento.Value = 0
            barIntervencao.Value = 0
            barErro.Value = 0
            barBloqueado.Value = 0
            barCancelamento.Value = 0

            ' Each visible status has its own per-model bars: 2D, 550, 551, 59 and 65. The 550 and
            ' 551 bars receive rows split by IND_OPER "0" versus any other value.
            barPendente2D.Value = 0
            barPendente550.Value = 0
            barPendente551.Value = 0
            barPendente59.Value = 0
            barPendente65.Value = 0

            barAndamento2D.Value = 0
            barAndamento550.Value = 0
            barAndamento551.Value = 0
            barAndamento59.Value = 0
            barAndamento65.Value = 0

            barIntervencao2D.Value = 0
            barIntervencao550.Value = 0
            barIntervencao551.Value = 0
            barIntervencao59.Value = 0
            barIntervencao65.Value = 0

            barErro2D.Value = 0
            barErro550.Value = 0
            barErro551.Value = 0
            barErro59.Value = 0
            barErro65.Value = 0

            barBloqueado2D.Value = 0
            barBloqueado550.Value = 0
            barBloqueado551.Value = 0
            barBloqueado59.Value = 0
            barBloqueado65.Value = 0

            ' The ten ranked slots run from QT10, which takes the first row, down to QT1, which
            ' takes the tenth. Each slot stays hidden until a row fills it, so with fewer than ten
            ' rows the lower slots stay blank.
            lblQT10.Text = ""
            lblQT9.Text = ""
            lblQT8.Text = ""
            lblQT7.Text = ""
            lblQT6.Text = ""
            lblQT5.Text = ""
            lblQT4.Text = ""
            lblQT3.Text = ""
            lblQT2.Text = ""
            lblQT1.Text = ""

            barQT10.Value = 0
            barQT9.Value = 0
            barQT8.Value = 0
            barQT7.Value = 0
            barQT6.Value = 0
            barQT5.Value = 0
            barQT4.Value = 0
            barQT3.Value = 0
            barQT2.Value = 0
            barQT1.Value = 0
            barQT10.Visible = False
            barQT9.Visible = False
            barQT8.Visible = False
            barQT7.Visible = False
            barQT6.Visible = False
            barQT5.Visible = False
            barQT4.Visible = False
            barQT3.Visible = False
            barQT2.Visible = False
            barQT1.Visible = False
            txtQT10.Text = ""
            txtQT9.Text = ""
            txtQT8.Text = ""
            txtQT7.Text = ""
            txtQT6.Text = ""
            txtQT5.Text = ""
            txtQT4.Text = ""
            txtQT3.Text = ""
            txtQT2.Text = ""
            txtQT1.Text = ""

            ' Maximum is raised well above any expected count before values are written or added,
            ' because a ProgressBar throws ArgumentOutOfRangeException when Value exceeds Maximum.
            ' The real Maximum is set to the category total once the loop ends.
            barPendente2D.Maximum = 10000000
            barPendente550.Maximum = 10000000
            barPendente551.Maximum = 10000000
            barPendente59.Maximum = 10000000
            barPendente65.Maximum = 10000000

            barAndamento2D.Maximum = 10000000
            barAndamento550.Maximum = 10000000
            barAndamento551.Maximum = 10000000
            barAndamento59.Maximum = 10000000
            barAndamento65.Maximum = 10000000

            barIntervencao2D.Maximum = 10000000
            barIntervencao550.Maximum = 10000000
            barIntervencao551.Maximum = 10000000
            barIntervencao59.Maximum = 10000000
            barIntervencao65.Maximum = 10000000

            barErro2D.Maximum = 10000000
            barErro550.Maximum = 10000000
            barErro551.Maximum = 10000000
            barErro59.Maximum = 10000000
            barErro65.Maximum = 10000000

            barBloqueado2D.Maximum = 10000000
            barBloqueado550.Maximum = 10000000
            barBloqueado551.Maximum = 10000000
            barBloqueado59.Maximum = 10000000
            barBloqueado65.Maximum = 10000000

            ' The ranked bars get the same headroom, and it is reduced to the ranked total after
            ' all rows are read.
            barQT10.Maximum = 10000000
            barQT9.Maximum = 10000000
            barQT8.Maximum = 10000000
            barQT7.Maximum = 10000000
            barQT6.Maximum = 10000000
            barQT5.Maximum = 10000000
            barQT4.Maximum = 10000000
            barQT3.Maximum = 10000000
            barQT2.Maximum = 10000000
            barQT1.Maximum = 10000000

            ' Cancelled tickets have no per-model bars, so their count is summed in this variable
            ' instead of in a control.
            QtdeTicketsCancelados = 0

            ' RefreshDashBoard fills this table. The loop reads the Status, COD_MOD, IND_OPER and
            ' Qtde columns, and QtdeNaFrente is read only if that column exists.
            Dim DTDados As New DataTable

            ' Both the status query and the ranked-inbox query below use this same connection
            ' string.
            Dim strConnect As String = RetornaProviderDatabaseGenericoNoProvedor("sql.servidor.example,21433", "DBA", "Robo ValdaNoTSped")

            ' The filters passed in are the profile, the centralizer and inbox combos, the date
            ' range from txtDe and txtAte, the CPF and the saved login. How they narrow the rows
            ' is decided inside RefreshDashBoard.
            RefreshDashBoard(strConnect, PerfilUsuario, DTDados, cmbCentralizador, cmbCaixaEntrada, txtDe.Text, txtAte.Text, CPF, My.Settings.UsuarioLogin)
            'IND_SITU -> 1-enviado(Pendente), 2-Em andamento, 3-Aguardando envio, 4-Aguardando intervenção humana, 5-Com erro, 6-Bloqueado / congestionado, 7-Cancelado, 10-Aguardando envio(Assinado). NULL para trazer todas as situações.	@IND_SITU

            For a As Integer = 0 To DTDados.Rows.Count - 1
                ' Each row carries one count for a status and model, and it is added into the bar
                ' for that pair. Rows with status 3, 10 or any other value not tested here match
                ' no branch. They appear in no bar and are left out of TotalTicket.
                If DTDados.Rows(a)("Status").ToString.Trim = "1" Then    '    1=Pendente
                    ' For 2D, 59 and 65 the count is assigned rather than added. If the query
                    ' returns several rows for the same status and one of these models, only the
                    ' last row's Qtde remains. All other models accumulate.
                    If DTDados.Rows(a)("COD_MOD").ToString.Trim = "2D" Then
                        ' Val returns 0 for empty or non-numeric text, so a blank Qtde leaves the
                        ' bar at zero. The Double result is converted to the Integer Value.
                        barPendente2D.Value = Val(DTDados.Rows(a)("Qtde").ToString.Trim)
                    ElseIf DTDados.Rows(a)("COD_MOD").ToString.Trim = "55" Then
                        ' For models 55, 57 and 67, IND_OPER "0" goes to the 550 bar, and any
                        ' other value, including blank, goes to the 551 bar.
                        If DTDados.Rows(a)("IND_OPER").ToString.Trim = "0" Then
                            barPendente550.Value = barPendente550.Value + Val(DTDados.Rows(a)("Qtde").ToString.Trim)
                        Else
                            barPendente551.Value = barPendente551.Value + Val(DTDados.Rows(a)("Qtde").ToString.Trim)
                        End If
                    ElseIf DTDados.Rows(a)("COD_MOD").ToString.Trim = "57" Or DTDados.Rows(a)("COD_MOD").ToString.Trim = "67" Then
                        If DTDados.Rows(a)("IND_OPER").ToString.Trim = "0" Then
                            barPendente550.Value = barPendente550.Value + Val(DTDados.Rows(a)("Qtde").ToString.Trim)
                        Else
                            barPendente551.Value = barPendente551.Value + Val(DTDados.Rows(a)("Qtde").ToString.Trim)
                        End If
                    ElseIf strIN_COD_MOD.IndexOf(DTDados.Rows(a)("COD_MOD").ToString.Trim) >= 0 Then
                        ' For the listed models, and likewise for 66 and 62, only IND_OPER "0"
                        ' rows are added, all into the 550 bar. A row for model 21 with IND_OPER
                        ' "1" and Qtde 40 adds nothing to any bar or total.
                        If DTDados.Rows(a)("IND_OPER").ToString.Trim = "0" Then
                            barPendente550.Value = barPendente550.Value + Val(DTDados.Rows(a)("Qtde").ToString.Trim)
                        End If

                    ElseIf DTDados.Rows(a)("COD_MOD").ToString.Trim = "66" Then
                        If DTDados.Rows(a)("IND_OPER").ToString.Trim = "0" Then
                            barPendente550.Value = barPendente550.Value + Val(DTDados.Rows(a)("Qtde").ToString.Trim)
                        End If
                    ElseIf DTDados.Rows(a)("COD_MOD").ToString.Trim = "62" Then
                        If DTDados.Rows(a)("IND_OPER").ToString.Trim = "0" Then
                            barPendente550.Value = barPendente550.Value + Val(DTDados.Rows(a)("Qtde").ToString.Trim)
                        End If
                    ElseIf DTDados.Rows(a)("COD_MOD").ToString.Trim = "59" Then
                        ' Assigned rather than added, so only one row per status is kept for this
                        ' model.
                        barPendente59.Value = Val(DTDados.Rows(a)("Qtde").ToString.Trim)
                    ElseIf DTDados.Rows(a)("COD_MOD").ToString.Trim = "65" Then
                        barPendente65.Value = Val(DTDados.Rows(a)("Qtde").ToString.Trim)
                    End If
                ElseIf DTDados.Rows(a)("Status").ToString.Trim = "2" Then    '    2=Em andamento
                    If DTDados.Rows(a)("COD_MOD").ToString.Trim = "2D" Then
                        barAndamento2D.Value = Val(DTDados.Rows(a)("Qtde").ToString.Trim)
                    ElseIf DTDados.Rows(a)("COD_MOD").ToString.Trim = "55" Then
                        If DTDados.Rows(a)("IND_OPER").ToString.Trim = "0" Then
                            barAndamento550.Value = barAndamento550.Value + Val(DTDados.Rows(a)("Qtde").ToString.Trim)
                        Else
                            barAndamento551.Value = barAndamento551.Value + Val(DTDados.Rows(a)("Qtde").ToString.Trim)
                        End If
                    ElseIf DTDados.Rows(a)("COD_MOD").ToString.Trim = "57" Or DTDados.Rows(a)("COD_MOD").ToString.Trim = "67" Then
                        If DTDados.Rows(a)("IND_OPER").ToString.Trim = "0" Then
                            barAndamento550.Value = barAndamento550.Value + Val(DTDados.Rows(a)("Qtde").ToString.Trim)
                        Else
                            barAndamento551.Value = barAndamento551.Value + Val(DTDados.Rows(a)("Qtde").ToString.Trim)
                        End If
                    ElseIf strIN_COD_MOD.IndexOf(DTDados.Rows(a)("COD_MOD").ToString.Trim) >= 0 Then
                        If DTDados.Rows(a)("IND_OPER").ToString.Trim = "0" Then
                            barAndamento550.Value = barAndamento550.Value + Val(DTDados.Rows(a)("Qtde").ToString.Trim)
                        End If

                    ElseIf DTDados.Rows(a)("COD_MOD").ToString.Trim = "66" Then
                        If DTDados.Rows(a)("IND_OPER").ToString.Trim = "0" Then
                            barAndamento550.Value = barAndamento550.Value + Val(DTDados.Rows(a)("Qtde").ToString.Trim)
                        End If
                    ElseIf DTDados.Rows(a)("COD_MOD").ToString.Trim = "62" Then
                        If DTDados.Rows(a)("IND_OPER").ToString.Trim = "0" Then
                            barAndamento550.Value = barAndamento550.Value + Val(DTDados.Rows(a)("Qtde").ToString.Trim)
                        End If
                    ElseIf DTDados.Rows(a)("COD_MOD").ToString.Trim = "59" Then
                        barAndamento59.Value = Val(DTDados.Rows(a)("Qtde").ToString.Trim)
                    ElseIf DTDados.Rows(a)("COD_MOD").ToString.Trim = "65" Then
                        barAndamento65.Value = Val(DTDados.Rows(a)("Qtde").ToString.Trim)
                    End If
                ElseIf DTDados.Rows(a)("Status").ToString.Trim = "4" Then    '    4=Aguardando intervenção humana
                    If DTDados.Rows(a)("COD_MOD").ToString.Trim = "2D" Then
                        barIntervencao2D.Value = Val(DTDados.Rows(a)("Qtde").ToString.Trim)
                    ElseIf DTDados.Rows(a)("COD_MOD").ToString.Trim = "55" Then
                        If DTDados.Rows(a)("IND_OPER").ToString.Trim = "0" Then
                            barIntervencao550.Value = barIntervencao550.Value + Val(DTDados.Rows(a)("Qtde").ToString.Trim)
                        Else
                            barIntervencao551.Value = barIntervencao551.Value + Val(DTDados.Rows(a)("Qtde").ToString.Trim)
                        End If
                    ElseIf DTDados.Rows(a)("COD_MOD").ToString.Trim = "57" Or DTDados.Rows(a)("COD_MOD").ToString.Trim = "67" Then
                        If DTDados.Rows(a)("IND_OPER").ToString.Trim = "0" Then
                            barIntervencao550.Value = barIntervencao550.Value + Val(DTDados.Rows(a)("Qtde").ToString.Trim)
                        Else
                            barIntervencao551.Value = barIntervencao551.Value + Val(DTDados.Rows(a)("Qtde").ToString.Trim)
                        End If
                    ElseIf strIN_COD_MOD.IndexOf(DTDados.Rows(a)("COD_MOD").ToString.Trim) >= 0 Then
                        If DTDados.Rows(a)("IND_OPER").ToString.Trim = "0" Then
                            barIntervencao550.Value = barIntervencao550.Value + Val(DTDados.Rows(a)("Qtde").ToString.Trim)
                        End If

                    ElseIf DTDados.Rows(a)("COD_MOD").ToString.Trim = "66" Then
                        If DTDados.Rows(a)("IND_OPER").ToString.Trim = "0" Then
                            barIntervencao550.Value = barIntervencao550.Value + Val(DTDados.Rows(a)("Qtde").ToString.Trim)
                        End If
                    ElseIf DTDados.Rows(a)("COD_MOD").ToString.Trim = "62" Then
                        If DTDados.Rows(a)("IND_OPER").ToString.Trim = "0" Then
                            barIntervencao550.Value = barIntervencao550.Value + Val(DTDados.Rows(a)("Qtde").ToString.Trim)
                        End If
                    ElseIf DTDados.Rows(a)("COD_MOD").ToString.Trim = "59" Then
                        barIntervencao59.Value = Val(DTDados.Rows(a)("Qtde").ToString.Trim)
                    ElseIf DTDados.Rows(a)("COD_MOD").ToString.Trim = "65" Then
                        barIntervencao65.Value = Val(DTDados.Rows(a)("Qtde").ToString.Trim)
                    End If
                ElseIf DTDados.Rows(a)("Status").ToString.Trim = "5" Then    '    5=Com erro
                    If DTDados.Rows(a)("COD_MOD").ToString.Trim = "2D" Then
                        barErro2D.Value = Val(DTDados.Rows(a)("Qtde").ToString.Trim)
                    ElseIf DTDados.Rows(a)("COD_MOD").ToString.Trim = "55" Then
                        If DTDados.Rows(a)("IND_OPER").ToString.Trim = "0" Then
                            barErro550.Value = barErro550.Value + Val(DTDados.Rows(a)("Qtde").ToString.Trim)
                        Else
                            barErro551.Value = barErro551.Value + Val(DTDados.Rows(a)("Qtde").ToString.Trim)
                        End If
                    ElseIf DTDados.Rows(a)("COD_MOD").ToString.Trim = "57" Or DTDados.Rows(a)("COD_MOD").ToString.Trim = "67" Then
                        If DTDados.Rows(a)("IND_OPER").ToString.Trim = "0" Then
                            barErro550.Value = barErro550.Value + Val(DTDados.Rows(a)("Qtde").ToString.Trim)
                        Else
                            barErro551.Value = barErro551.Value + Val(DTDados.Rows(a)("Qtde").ToString.Trim)
                        End If
                    ElseIf strIN_COD_MOD.IndexOf(DTDados.Rows(a)("COD_MOD").ToString.Trim) >= 0 Then
                        If DTDados.Rows(a)("IND_OPER").ToString.Trim = "0" Then
                            barErro550.Value = barErro550.Value + Val(DTDados.Rows(a)("Qtde").ToString.Trim)
                        End If

                    ElseIf DTDados.Rows(a)("COD_MOD").ToString.Trim = "66" Then
                        If DTDados.Rows(a)("IND_OPER").ToString.Trim = "0" Then
                            barErro550.Value = barErro550.Value + Val(DTDados.Rows(a)("Qtde").ToString.Trim)
                        End If
                    ElseIf DTDados.Rows(a)("COD_MOD").ToString.Trim = "62" Then
                        If DTDados.Rows(a)("IND_OPER").ToString.Trim = "0" Then
                            barErro550.Value = barErro550.Value + Val(DTDados.Rows(a)("Qtde").ToString.Trim)
                        End If
                    ElseIf DTDados.Rows(a)("COD_MOD").ToString.Trim = "59" Then
                        barErro59.Value = Val(DTDados.Rows(a)("Qtde").ToString.Trim)
                    ElseIf DTDados.Rows(a)("COD_MOD").ToString.Trim = "65" Then
                        barErro65.Value = Val(DTDados.Rows(a)("Qtde").ToString.Trim)
                    End If
                ElseIf DTDados.Rows(a)("Status").ToString.Trim = "6" Then    '    6=Bloqueado
                    If DTDados.Rows(a)("COD_MOD").ToString.Trim = "2D" Then
                        barBloqueado2D.Value = Val(DTDados.Rows(a)("Qtde").ToString.Trim)
                    ElseIf DTDados.Rows(a)("COD_MOD").ToString.Trim = "55" Then
                        If DTDados.Rows(a)("IND_OPER").ToString.Trim = "0" Then
                            barBloqueado550.Value = barBloqueado550.Value + Val(DTDados.Rows(a)("Qtde").ToString.Trim)
                        Else
                            barBloqueado551.Value = barBloqueado551.Value + Val(DTDados.Rows(a)("Qtde").ToString.Trim)
                        End If
                    ElseIf DTDados.Rows(a)("COD_MOD").ToString.Trim = "57" Or DTDados.Rows(a)("COD_MOD").ToString.Trim = "67" Then
                        If DTDados.Rows(a)("IND_OPER").ToString.Trim = "0" Then
                            barBloqueado550.Value = barBloqueado550.Value + Val(DTDados.Rows(a)("Qtde").ToString.Trim)
                        Else
                            barBloqueado551.Value = barBloqueado551.Value + Val(DTDados.Rows(a)("Qtde").ToString.Trim)
                        End If
                    ElseIf strIN_COD_MOD.IndexOf(DTDados.Rows(a)("COD_MOD").ToString.Trim) >= 0 Then
                        If DTDados.Rows(a)("IND_OPER").ToString.Trim = "0" Then
                            barBloqueado550.Value = barBloqueado550.Value + Val(DTDados.Rows(a)("Qtde").ToString.Trim)
                        End If

                    ElseIf DTDados.Rows(a)("COD_MOD").ToString.Trim = "66" Then
                        If DTDados.Rows(a)("IND_OPER").ToString.Trim = "0" Then
                            barBloqueado550.Value = barBloqueado550.Value + Val(DTDados.Rows(a)("Qtde").ToString.Trim)
                        End If
                    ElseIf DTDados.Rows(a)("COD_MOD").ToString.Trim = "62" Then
                        If DTDados.Rows(a)("IND_OPER").ToString.Trim = "0" Then
                            barBloqueado550.Value = barBloqueado550.Value + Val(DTDados.Rows(a)("Qtde").ToString.Trim)
                        End If
                    ElseIf DTDados.Rows(a)("COD_MOD").ToString.Trim = "59" Then
                        barBloqueado59.Value = Val(DTDados.Rows(a)("Qtde").ToString.Trim)
                    ElseIf DTDados.Rows(a)("COD_MOD").ToString.Trim = "65" Then
                        barBloqueado65.Value = Val(DTDados.Rows(a)("Qtde").ToString.Trim)
                    End If
                ElseIf DTDados.Rows(a)("Status").ToString.Trim = "7" Then  '    7=Cancelada
                    ' Cancelled rows are summed whatever their model or IND_OPER, unlike every
                    ' other status.
                    QtdeTicketsCancelados = QtdeTicketsCancelados + Val(DTDados.Rows(a)("Qtde").ToString.Trim)
                End If
            Next

            ' Each category's bars are rescaled to the category total so that each shows its
            ' share. For example, pending 2D=30, 550=50, 551=20, 59=0 and 65=0 give a Maximum of
            ' 100, and the 2D bar fills 30%.
            QtdeTicketsPendentes = barPendente2D.Value + barPendente550.Value + barPendente551.Value + barPendente59.Value + barPendente65.Value
            barPendente2D.Maximum = QtdeTicketsPendentes
            barPendente550.Maximum = QtdeTicketsPendentes
            barPendente551.Maximum = QtdeTicketsPendentes
            barPendente59.Maximum = QtdeTicketsPendentes
            barPendente65.Maximum = QtdeTicketsPendentes

            QtdeTicketsAndamento = barAndamento2D.Value + barAndamento550.Value + barAndamento551.Value + barAndamento59.Value + barAndamento65.Value
            barAndamento2D.Maximum = QtdeTicketsAndamento
            barAndamento550.Maximum = QtdeTicketsAndamento
            barAndamento551.Maximum = QtdeTicketsAndamento
            barAndamento59.Maximum = QtdeTicketsAndamento
            barAndamento65.Maximum = QtdeTicketsAndamento

            QtdeTicketsAguardandoIntervencao = barIntervencao2D.Value + barIntervencao550.Value + barIntervencao551.Value + barIntervencao59.Value + barIntervencao65.Value
            barIntervencao2D.Maximum = QtdeTicketsAguardandoIntervencao
            barIntervencao550.Maximum = QtdeTicketsAguardandoIntervencao
            barIntervencao551.Maximum = QtdeTicketsAguardandoIntervencao
            barIntervencao59.Maximum = QtdeTicketsAguardandoIntervencao
            barIntervencao65.Maximum = QtdeTicketsAguardandoIntervencao

            QtdeTicketsComErro = barErro2D.Value + barErro550.Value + barErro551.Value + barErro59.Value + barErro65.Value
            barErro2D.Maximum = QtdeTicketsComErro
            barErro550.Maximum = QtdeTicketsComErro
            barErro551.Maximum = QtdeTicketsComErro
            barErro59.Maximum = QtdeTicketsComErro
            barErro65.Maximum = QtdeTicketsComErro

            QtdeTicketsBloqueados = barBloqueado2D.Value + barBloqueado550.Value + barBloqueado551.Value + barBloqueado59.Value + barBloqueado65.Value
            barBloqueado2D.Maximum = QtdeTicketsBloqueados
            barBloqueado550.Maximum = QtdeTicketsBloqueados
            barBloqueado551.Maximum = QtdeTicketsBloqueados
            barBloqueado59.Maximum = QtdeTicketsBloqueados
            barBloqueado65.Maximum = QtdeTicketsBloqueados

            ' The grand total includes cancelled tickets, so the six overall bars show each
            ' status's share of everything counted. For example, 100 pending, 50 in progress, 0
            ' intervention, 25 error, 0 blocked and 25 cancelled give 200, and barPendente fills
            ' half.
            TotalTicket = QtdeTicketsPendentes + QtdeTicketsAndamento + QtdeTicketsAguardandoIntervencao + QtdeTicketsComErro + QtdeTicketsBloqueados + QtdeTicketsCancelados

            ' These overall bars were not given the 10,000,000 headroom at the top, so they still
            ' carry the previous refresh's Maximum. Maximum must therefore be set before Value;
            ' setting Value first could exceed the old, smaller Maximum and throw.
            barPendente.Maximum = TotalTicket
            barAndamento.Maximum = TotalTicket
            barIntervencao.Maximum = TotalTicket
            barErro.Maximum = TotalTicket
            barBloqueado.Maximum = TotalTicket
            barCancelamento.Maximum = TotalTicket

            barPendente.Value = QtdeTicketsPendentes
            barAndamento.Value = QtdeTicketsAndamento
            barIntervencao.Value = QtdeTicketsAguardandoIntervencao
            barErro.Value = QtdeTicketsComErro
            barBloqueado.Value = QtdeTicketsBloqueados
            barCancelamento.Value = QtdeTicketsCancelados

            ' The displayed counts are read back from the bars, so the text matches exactly what
            ' was accumulated above.
            txtPendente.Text = "(" & barPendente.Value & ")"
            txtAndamento.Text = "(" & barAndamento.Value & ")"
            txtIntervencao.Text = "(" & barIntervencao.Value & ")"
            txtErro.Text = "(" & barErro.Value & ")"
            txtBloqueado.Text = "(" & barBloqueado.Value & ")"
            txtCancelamento.Text = "(" & barCancelamento.Value & ")"

            txtPendente2D.Text = "(" & barPendente2D.Value & ")"
            txtPendente550.Text = "(" & barPendente550.Value & ")"
            txtPendente551.Text = "(" & barPendente551.Value & ")"
            txtPendente59.Text = "(" & barPendente59.Value & ")"
            txtPendente65.Text = "(" & barPendente65.Value & ")"

            txtAndamento2D.Text = "(" & barAndamento2D.Value & ")"
            txtAndamento550.Text = "(" & barAndamento550.Value & ")"
            txtAndamento551.Text = "(" & barAndamento551.Value & ")"
            txtAndamento59.Text = "(" & barAndamento59.Value & ")"
            txtAndamento65.Text = "(" & barAndamento65.Value & ")"

            txtIntervencao2D.Text = "(" & barIntervencao2D.Value & ")"
            txtIntervencao550.Text = "(" & barIntervencao550.Value & ")"
            txtIntervencao551.Text = "(" & barIntervencao551.Value & ")"
            txtIntervencao59.Text = "(" & barIntervencao59.Value & ")"
            txtIntervencao65.Text = "(" & barIntervencao65.Value & ")"

            txtErro2D.Text = "(" & barErro2D.Value & ")"
            txtErro550.Text = "(" & barErro550.Value & ")"
            txtErro551.Text = "(" & barErro551.Value & ")"
            txtErro59.Text = "(" & barErro59.Value & ")"
            txtErro65.Text = "(" & barErro65.Value & ")"

            txtBloqueado2D.Text = "(" & barBloqueado2D.Value & ")"
            txtBloqueado550.Text = "(" & barBloqueado550.Value & ")"
            txtBloqueado551.Text = "(" & barBloqueado551.Value & ")"
            txtBloqueado59.Text = "(" & barBloqueado59.Value & ")"
            txtBloqueado65.Text = "(" & barBloqueado65.Value & ")"

            ' QtdeNaFrente is read only from the first row. The note is shown only when that value
            ' is nonzero and at least one ticket is pending.
            If DTDados.Columns.Contains("QtdeNaFrente") Then
                lblPendente.Text = "Pendente:"
                lblQtdeAntes.Visible = False
                If DTDados.Rows.Count <> 0 Then
                    If Val(DTDados.Rows(0)("QtdeNaFrente").ToString) <> 0 And barPendente.Value <> 0 Then
                        lblPendente.Text = "(*) Pendente:"
                        ' The message shows the column's raw text, while the test above uses its
                        ' numeric Val.
                        lblQtdeAntes.Text = "(*) Existem [" & DTDados.Rows(0)("QtdeNaFrente").ToString & "] Tickets à serem processados antes do 1o. Ticket deste(s) centralizador(res)"
                        lblQtdeAntes.Visible = True
                    End If
                End If
            Else
                ' The plain label and the hidden note also apply when the query returned no
                ' QtdeNaFrente column.
                lblPendente.Text = "Pendente:"
                lblQtdeAntes.Visible = False
            End If

            ' The ranked list comes from a second query, filtered by profile and centralizer only.
            ' Its rows must provide CaixaEntrada, Centralizador and Qtde.
            Dim DTDadosTop10 As New DataTable
            RefreshDashBoardTop10(strConnect, PerfilUsuario, DTDadosTop10, cmbCentralizador)

            Dim objTSped As New TSPED
            Dim oAppCar10 As New List(Of String)
            ' This fills oAppCar10 with the inbox entries allowed for this login. Each entry must
            ' contain a "-", because the filter below reads the part between the first and second
            ' hyphen.
            objTSped.PopularCaixaEntradaPermissoes(ConnectionStringDB2, UsuarioLogin, AdminUser, oAppCar10)

' This is the restart point for the permission filter. After a row is removed, the scan starts
' again from row 0, because the For bound was fixed when the loop began and the later rows have
' shifted down. The work repeats once for each removal.
Again:
            For a As Integer = 0 To DTDadosTop10.Rows.Count - 1
                Dim SyncTop10 As Boolean = False
                For x As Integer = 0 To oAppCar10.Count - 1
                    ' A row is kept when the first 14 characters of its CaixaEntrada appear within
                    ' that part of any permitted entry. A CaixaEntrada shorter than 14 characters
                    ' makes Substring throw, which ends the refresh in the Catch.
                    If oAppCar10.Item(x).Split("-")(1).ToString.Contains(DTDadosTop10.Rows(a)("CaixaEntrada").ToString.Substring(0, 14)) Then
                        SyncTop10 = True
                        Exit For
                    End If
                Next
                If Not SyncTop10 Then
                    DTDadosTop10.Rows.Remove(DTDadosTop10.Rows(a))
                    GoTo Again
                End If
            Next

            ' QtdeTickets sums Qtde over every remaining row, including any after the tenth. It
            ' becomes the common scale for the ranked bars.
            QtdeTickets = 0

            ' The query's row order sets the ranking: row 0 fills the QT10 slot and row 9 fills
            ' QT1. Rows after the tenth get no slot but still add to QtdeTickets.
            For a As Integer = 0 To DTDadosTop10.Rows.Count - 1

                If a = 0 Then
                    lblQT10.Text = DTDadosTop10.Rows(a)("CaixaEntrada").ToString.Trim & "    " & DTDadosTop10.Rows(a)("Centralizador").ToString.Trim
                    ' The Tag holds the first word of CaixaEntrada and the centralizer without
                    ' parentheses, joined by a pipe. For example, "CX01 Fila" and "(ABC)" give
                    ' "CX01|ABC".
                    barQT10.Tag = DTDadosTop10.Rows(a)("CaixaEntrada").ToString.Trim.Split(" ")(0).Trim & "|" & DTDadosTop10.Rows(a)("Centralizador").ToString.Trim.Replace("(", "").Replace(")", "")
                    ' This Value is set while Maximum still holds the 10,000,000 headroom. The
                    ' real scale is applied after the loop.
                    barQT10.Value = Val(DTDadosTop10.Rows(a)("Qtde").ToString.Trim)
                    txtQT10.Text = "(" & Val(DTDadosTop10.Rows(a)("Qtde").ToString.Trim) & ")"
                    barQT10.Visible = True

                ElseIf a = 1 Then
                    lblQT9.Text = DTDadosTop10.Rows(a)("CaixaEntrada").ToString.Trim & "    " & DTDadosTop10.Rows(a)("Centralizador").ToString.Trim
                    barQT9.Tag = DTDadosTop10.Rows(a)("CaixaEntrada").ToString.Trim.Split(" ")(0).Trim & "|" & DTDadosTop10.Rows(a)("Centralizador").ToString.Trim.Replace("(", "").Replace(")", "")
                    barQT9.Value = Val(DTDadosTop10.Rows(a)("Qtde").ToString.Trim)
                    txtQT9.Text = "(" & Val(DTDadosTop10.Rows(a)("Qtde").ToString.Trim) & ")"
                    barQT9.Visible = True

                ElseIf a = 2 Then
                    lblQT8.Text = DTDadosTop10.Rows(a)("CaixaEntrada").ToString.Trim & "    " & DTDadosTop10.Rows(a)("Centralizador").ToString.Trim
                    barQT8.Tag = DTDadosTop10.Rows(a)("CaixaEntrada").ToString.Trim.Split(" ")(0).Trim & "|" & DTDadosTop10.Rows(a)("Centralizador").ToString.Trim.Replace("(", "").Replace(")", "")
                    barQT8.Value = Val(DTDadosTop10.Rows(a)("Qtde").ToString.Trim)
                    txtQT8.Text = "(" & Val(DTDadosTop10.Rows(a)("Qtde").ToString.Trim) & ")"
                    barQT8.Visible = True

                ElseIf a = 3 Then
                    lblQT7.Text = DTDadosTop10.Rows(a)("CaixaEntrada").ToString.Trim & "    " & DTDadosTop10.Rows(a)("Centralizador").ToString.Trim
                    barQT7.Tag = DTDadosTop10.Rows(a)("CaixaEntrada").ToString.Trim.Split(" ")(0).Trim & "|" & DTDadosTop10.Rows(a)("Centralizador").ToString.Trim.Replace("(", "").Replace(")", "")
                    barQT7.Value = Val(DTDadosTop10.Rows(a)("Qtde").ToString.Trim)
                    txtQT7.Text = "(" & Val(DTDadosTop10.Rows(a)("Qtde").ToString.Trim) & ")"
                    barQT7.Visible = True

                ElseIf a = 4 Then
                    lblQT6.Text = DTDadosTop10.Rows(a)("CaixaEntrada").ToString.Trim & "    " & DTDadosTop10.Rows(a)("Centralizador").ToString.Trim
                    barQT6.Tag = DTDadosTop10.Rows(a)("CaixaEntrada").ToString.Trim.Split(" ")(0).Trim & "|" & DTDadosTop10.Rows(a)("Centralizador").ToString.Trim.Replace("(", "").Replace(")", "")
                    barQT6.Value = Val(DTDadosTop10.Rows(a)("Qtde").ToString.Trim)
                    txtQT6.Text = "(" & Val(DTDadosTop10.Rows(a)("Qtde").ToString.Trim) & ")"
                    barQT6.Visible = True

                ElseIf a = 5 Then
                    lblQT5.Text = DTDadosTop10.Rows(a)("CaixaEntrada").ToString.Trim & "    " & DTDadosTop10.Rows(a)("Centralizador").ToString.Trim
                    barQT5.Tag = DTDadosTop10.Rows(a)("CaixaEntrada").ToString.Trim.Split(" ")(0).Trim & "|" & DTDadosTop10.Rows(a)("Centralizador").ToString.Trim.Replace("(", "").Replace(")", "")
                    barQT5.Value = Val(DTDadosTop10.Rows(a)("Qtde").ToString.Trim)
                    txtQT5.Text = "(" & Val(DTDadosTop10.Rows(a)("Qtde").ToString.Trim) & ")"
                    barQT5.Visible = True

                ElseIf a = 6 Then
                    lblQT4.Text = DTDadosTop10.Rows(a)("CaixaEntrada").ToString.Trim & "    " & DTDadosTop10.Rows(a)("Centralizador").ToString.Trim
                    barQT4.Tag = DTDadosTop10.Rows(a)("CaixaEntrada").ToString.Trim.Split(" ")(0).Trim & "|" & DTDadosTop10.Rows(a)("Centralizador").ToString.Trim.Replace("(", "").Replace(")", "")
                    barQT4.Value = Val(DTDadosTop10.Rows(a)("Qtde").ToString.Trim)
                    txtQT4.Text = "(" & Val(DTDadosTop10.Rows(a)("Qtde").ToString.Trim) & ")"
                    barQT4.Visible = True

                ElseIf a = 7 Then
                    lblQT3.Text = DTDadosTop10.Rows(a)("CaixaEntrada").ToString.Trim & "    " & DTDadosTop10.Rows(a)("Centralizador").ToString.Trim
                    barQT3.Tag = DTDadosTop10.Rows(a)("CaixaEntrada").ToString.Trim.Split(" ")(0).Trim & "|" & DTDadosTop10.Rows(a)("Centralizador").ToString.Trim.Replace("(", "").Replace(")", "")
                    barQT3.Value = Val(DTDadosTop10.Rows(a)("Qtde").ToString.Trim)
                    txtQT3.Text = "(" & Val(DTDadosTop10.Rows(a)("Qtde").ToString.Trim) & ")"
                    barQT3.Visible = True

                ElseIf a = 8 Then
                    lblQT2.Text = DTDadosTop10.Rows(a)("CaixaEntrada").ToString.Trim & "    " & DTDadosTop10.Rows(a)("Centralizador").ToString.Trim
                    barQT2.Tag = DTDadosTop10.Rows(a)("CaixaEntrada").ToString.Trim.Split(" ")(0).Trim & "|" & DTDadosTop10.Rows(a)("Centralizador").ToString.Trim.Replace("(", "").Replace(")", "")
                    barQT2.Value = Val(DTDadosTop10.Rows(a)("Qtde").ToString.Trim)
                    txtQT2.Text = "(" & Val(DTDadosTop10.Rows(a)("Qtde").ToString.Trim) & ")"
                    barQT2.Visible = True

                ElseIf a = 9 Then
                    lblQT1.Text = DTDadosTop10.Rows(a)("CaixaEntrada").ToString.Trim & "    " & DTDadosTop10.Rows(a)("Centralizador").ToString.Trim
                    barQT1.Tag = DTDadosTop10.Rows(a)("CaixaEntrada").ToString.Trim.Split(" ")(0).Trim & "|" & DTDadosTop10.Rows(a)("Centralizador").ToString.Trim.Replace("(", "").Replace(")", "")
                    barQT1.Value = Val(DTDadosTop10.Rows(a)("Qtde").ToString.Trim)
                    txtQT1.Text = "(" & Val(DTDadosTop10.Rows(a)("Qtde").ToString.Trim) & ")"
                    barQT1.Visible = True

                End If

                QtdeTickets = QtdeTickets + Val(DTDadosTop10.Rows(a)("Qtde").ToString.Trim)

            Next

            ' All ranked bars share one scale, so each shows that inbox's share of the permitted
            ' total. Rows of 60, 30 and 10 give a Maximum of 100 and fill QT10, QT9 and QT8 to
            ' 60%, 30% and 10%.
            barQT10.Maximum = QtdeTickets
            barQT9.Maximum = QtdeTickets
            barQT8.Maximum = QtdeTickets
            barQT7.Maximum = QtdeTickets
            barQT6.Maximum = QtdeTickets
            barQT5.Maximum = QtdeTickets
            barQT4.Maximum = QtdeTickets
            barQT3.Maximum = QtdeTickets
            barQT2.Maximum = QtdeTickets
            barQT1.Maximum = QtdeTickets

            ' For the operator profile only, the ranked rows are matched against the inbox combo
            ' to drive its selection.
            If PerfilUsuario = "6" Then '    OPERADOR

                Dim SelecionouCaixaDOAplicativo As Boolean = False
                Dim AchouCaixaDOAplicativo As Boolean = False

                ' Rows are walked from last to first so that RemoveAt does not shift rows still to
                ' be visited. A row matches a combo item when the item's last hyphen-separated
                ' part equals the first word of the row's CaixaEntrada. A row that matches no item
                ' is removed from DTDadosTop10.
                For h As Integer = DTDadosTop10.Rows.Count - 1 To 0 Step -1
                    For j As Integer = 0 To cmbCaixaEntrada.Items.Count - 1
                        Dim CXEntr() As String = cmbCaixaEntrada.Items(j).ToString.Split("-")
                        ' The inner loop does not stop at a match, so when a row matches several
                        ' items, the last matching item ends up selected.
                        If CXEntr(cmbCaixaEntrada.Items(j).ToString.Split("-").Length - 1) = DTDadosTop10.Rows(h)("CaixaEntrada").ToString.Trim.Split(" ")(0) Then
                            cmbCaixaEntrada.SelectedIndex = j
                            SelecionouCaixaDOAplicativo = True
                            AchouCaixaDOAplicativo = True
                        End If
                    Next
                    If Not SelecionouCaixaDOAplicativo Then
                        DTDadosTop10.Rows.RemoveAt(h)
                    End If
                    ' The per-row flag is cleared for the next row, while AchouCaixaDOAplicativo
                    ' stays set once any row has matched.
                    SelecionouCaixaDOAplicativo = False
                Next

                ' When any row matched, the selection made in the loop is replaced by the first
                ' item of the combo.
                If AchouCaixaDOAplicativo Then cmbCaixaEntrada.SelectedIndex = 0

            End If

            ' The grid is emptied and its tab title reset, so after a refresh it holds nothing
            ' from an earlier view.
            DataGridView1.Columns.Clear()
            tabGRID.Text = "GRID"

            Dim objTSpedCaixa As New TSPED
            ' The inbox combo is repopulated for the centralizer taken as the last
            ' hyphen-separated part of cmbCentralizador's text. For "Grupo-XYZ" that part is
            ' "XYZ", and text with no hyphen is passed whole.
            objTSpedCaixa.PopularCaixaEntrada(ConnectionStringDB2, UsuarioLogin, AdminUser, cmbCaixaEntrada, cmbCentralizador.Text.Split("-")(cmbCentralizador.Text.Split("-").Length - 1), True)

        Catch ex As Exception
            ' An exception from either query, the permission lookup or a control update is shown
            ' to the user. The refresh stops at that step, leaving whatever was filled up to then.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        Finally
            ' The Finally runs on success and failure alike, so the controls disabled at the start
            ' are always restored.
            btnRefreshDashboard.Enabled = True

            chkHabilitarAutoRefreshDashTicketTSPED.Enabled = True
            txtMinutosAutoRefreshDashTicketTSPED.Enabled = True

            ' This handler never restarts the timer it stopped at the start; what happens to the
            ' timer next is left to ResetTimerDashBoard.
            ResetTimerDashBoard()
        End Try
    End Sub

End Class
