' Refreshes the ticket dashboard when the refresh button is clicked. It locks the refresh controls
' and zeroes every bar and label, then loads grouped ticket counts through TSPED.RefreshDashBoard
' and folds them into progress bars for each status and each code. Each status group's bars are
' rescaled to that group's sum, and the six top bars are rescaled to the grand total, which
' includes cancellations. A second query, RefreshDashBoardTop10, returns inbox rows; these are
' filtered against the user's inbox permissions and shown in ten ranked slots, and for profile "6"
' they also drive the selection in cmbCaixaEntrada. Bars must get their values before their final
' Maximum is set, so every Maximum is first raised to 10000000 and lowered only at the end.
Imports System.Data.SqlClient
Imports TORROREXFuncoes
Imports RaldaTor
Imports ValdaNo.SMART
Imports System.Net.Mail
Imports TorreNo.Diversos
Imports System.Data.OleDb

Partial Public Class frmAppFilasTSped
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The dashboard timer is stopped and disabled before anything else and stays that way for the
    ''' whole refresh. The only later timer-related call in this method is ResetTimerDashBoard in
    ''' Finally.
    ''' </summary>
    Private Sub btnRefreshDashboard_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRefreshDashboard.Click
        TimerDashboard.Stop()
        TimerDashboard.Enabled = False
        ' Disabling the button and both auto-refresh controls stops the user from clicking again
        ' or changing the auto-refresh settings while the queries run. Without this, DoEvents
        ' below could dispatch such a click into a second, nested refresh.
        Me.btnRefreshDashboard.Enabled = False
        chkHabilitarAutoRefreshDashTicketTSPED.Enabled = False
        txtMinutosAutoRefreshDashTicketTSPED.Enabled = False
        Me.AtualizaMsgStatusDashboard("Em processamento ...")
        ' DoEvents lets the form repaint the disabled controls and the status message before the
        ' database calls block the UI thread.
        Application.DoEvents()

        Try

            ' QTDE collects only status "7" (cancellation) rows, which have no bars per code. The
            ' other Qtde_ variables are computed after the loop by reading the bar values, not by
            ' summing rows directly.
            Dim QTDE As Int64 = 0

            Dim Qtde_Bloqueado As Int64 = 0

            Dim Qtde_Erro As Int64 = 0

            Dim Qtde_Intervencao As Int64 = 0

            Dim Qtde_Andamento As Int64 = 0

            Dim Qtde_Pendente As Int64 = 0

            ' QTDE_TOTAL is used twice. It is first the grand total for the six status bars, then
            ' it is reset to zero and reused as the sum of the top-aging rows.
            Dim QTDE_TOTAL As Int64 = 0

            ' This pipe-separated list is searched with IndexOf, which is a substring search, so a
            ' code such as "21" matches at position 12. It is reached only after the "2D", "55",
            ' "57" and "67" tests fail. An empty COD_MOD also matches, because IndexOf with an
            ' empty string returns 0.
            Dim ModSuportada As String = "01|06|07|08|21|22|28|29"

            ' Every bar is zeroed before the query, so a code or status missing from this run's
            ' data shows 0 rather than the value from the previous refresh.
            Me.barPendente.Value = 0
            Me.barAndamento.Value = 0
            Me.barIntervencao.Value = 0
            Me.barErro.Value = 0
            Me.barBloqueado.Value = 0
            Me.barCancelamento.Value = 0

            Me.barPendente2D.Value = 0
            Me.barPendente550.Value = 0
            Me.barPendente551.Value = 0
            Me.barPendente59.Value = 0
            Me.barPendente65.Value = 0

            Me.barAndamento2D.Value = 0
            Me.barAndamento550.Value = 0
            Me.barAndamento551.Value = 0
            Me.barAndamento59.Value = 0
            Me.barAndamento65.Value = 0

            Me.barIntervencao2D.Value = 0
            Me.barIntervencao550.Value = 0
            Me.barIntervencao551.Value = 0
            Me.barIntervencao59.Value = 0
            Me.barIntervencao65.Value = 0

            Me.barErro2D.Value = 0
            Me.barErro550.Value = 0
            Me.barErro551.Value = 0
            Me.barErro59.Value = 0
            Me.barErro65.Value = 0

            Me.barBloqueado2D.Value = 0
            Me.barBloqueado550.Value = 0
            Me.barBloqueado551.Value = 0
            Me.barBloqueado59.Value = 0
            Me.barBloqueado65.Value = 0

            ' The labels, bars and counters of the ten ranked slots are blanked so that inbox
            ' names from the previous refresh never remain next to new counts.
            Me.lblQT10.Text = ""
            Me.lblQT9.Text = ""
            Me.lblQT8.Text = ""
            Me.lblQT7.Text = ""
            Me.lblQT6.Text = ""
            Me.lblQT5.Text = ""
            Me.lblQT4.Text = ""
            Me.lblQT3.Text = ""
            Me.lblQT2.Text = ""
            Me.lblQT1.Text = ""

            Me.barQT10.Value = 0
            Me.barQT9.Value = 0
            Me.barQT8.Value = 0
            Me.barQT7.Value = 0
            Me.barQT6.Value = 0
            Me.barQT5.Value = 0
            Me.barQT4.Value = 0
            Me.barQT3.Value = 0
            Me.barQT2.Value = 0
            Me.barQT1.Value = 0

            ' The ten slots are hidden. Only slots that receive a row later are made visible
            ' again, so with fewer than ten rows the rest stay hidden.
            Me.barQT10.Visible = False
            Me.barQT9.Visible = False
            Me.barQT8.Visible = False
            Me.barQT7.Visible = False
            Me.barQT6.Visible = False
            Me.barQT5.Visible = False
            Me.barQT4.Visible = False
            Me.barQT3.Visible = False
            Me.barQT2.Visible = False
            Me.barQT1.Visible = False

            Me.txtQT10.Text = ""
            Me.txtQT9.Text = ""
            Me.txtQT8.Text = ""
            Me.txtQT7.Text = ""
            Me.txtQT6.Text = ""
            Me.txtQT5.Text = ""
            Me.txtQT4.Text = ""
            Me.txtQT3.Text = ""
            Me.txtQT2.Text = ""
            Me.txtQT1.Text = ""

            ' ProgressBar throws when Value is set above Maximum. Every bar therefore gets a large
            ' temporary Maximum before counts are assigned or accumulated, and the real maximums
            ' are set only after all rows are read.
            Me.barPendente2D.Maximum = 10000000
            Me.barPendente550.Maximum = 10000000
            Me.barPendente551.Maximum = 10000000
            Me.barPendente59.Maximum = 10000000
            Me.barPendente65.Maximum = 10000000

            Me.barAndamento2D.Maximum = 10000000
            Me.barAndamento550.Maximum = 10000000
            Me.barAndamento551.Maximum = 10000000
            Me.barAndamento59.Maximum = 10000000
            Me.barAndamento65.Maximum = 10000000

            Me.barIntervencao2D.Maximum = 10000000
            Me.barIntervencao550.Maximum = 10000000
            Me.barIntervencao551.Maximum = 10000000
            Me.barIntervencao59.Maximum = 10000000
            Me.barIntervencao65.Maximum = 10000000

            Me.barErro2D.Maximum = 10000000
            Me.barErro550.Maximum = 10000000
            Me.barErro551.Maximum = 10000000
            Me.barErro59.Maximum = 10000000
            Me.barErro65.Maximum = 10000000

            Me.barBloqueado2D.Maximum = 10000000
            Me.barBloqueado550.Maximum = 10000000
            Me.barBloqueado551.Maximum = 10000000
            Me.barBloqueado59.Maximum = 10000000
            Me.barBloqueado65.Maximum = 10000000

            Me.barQT10.Maximum = 10000000
            Me.barQT9.Maximum = 10000000
            Me.barQT8.Maximum = 10000000
            Me.barQT7.Maximum = 10000000
            Me.barQT6.Maximum = 10000000
            Me.barQT5.Maximum = 10000000
            Me.barQT4.Maximum = 10000000
            Me.barQT3.Maximum = 10000000
            Me.barQT2.Maximum = 10000000
            Me.barQT1.Maximum = 10000000

            QTDE = 0

            Dim dtMain As New DataTable

            ' RefreshDashBoard receives the profile, both combos, the De/Ate text values, CPF and
            ' login. The loop below reads its results from dtMain and expects the columns Status,
            ' COD_MOD, IND_OPER and Qtde, plus QtdeNaFrente later.
            Dim TSPED As New TSPED
            TSPED.RefreshDashBoard(Diversos.ConnectionStringDB2, Me.PerfilUsuario, dtMain, Me.cmbCentralizador, Me.cmbCaixaEntrada, Me.txtDe.Text, Me.txtAte.Text, Me.CPF, My.Settings.UsuarioLogin)

            ' Each row holds a count for one combination of Status, COD_MOD and IND_OPER. Statuses
            ' other than 1, 2, 4, 5, 6 and 7 fall through every branch and are counted nowhere.
            ' Val turns Qtde text into a number and gives 0 for non-numeric text.
            For i As Integer = 0 To dtMain.Rows.Count - 1 Step 1

                ' Every status routes codes the same way. "2D", "59" and "65" go to their own
                ' bars. "55", "57" and "67" go to the 550 bar when IND_OPER is "0" and to the 551
                ' bar otherwise. Codes in ModSuportada, "66" and "62" add to the 550 bar only when
                ' IND_OPER is "0".
                If dtMain.Rows(i)("Status").ToString.Trim = "1" Then
                    '1 - PENDENTE

                    If dtMain.Rows(i)("COD_MOD").ToString.Trim = "2D" Then
                        ' This bar is assigned, not added to. If two status "1" rows carry code
                        ' "2D", for example with different IND_OPER values, the later row replaces
                        ' the earlier count. The same holds for the "59" and "65" bars in every
                        ' status.
                        Me.barPendente2D.Value = Val(dtMain.Rows(i)("Qtde").ToString.Trim)

                    ElseIf dtMain.Rows(i)("COD_MOD").ToString.Trim = "55" Then

                        If dtMain.Rows(i)("IND_OPER").ToString.Trim = "0" Then
                            ' Counts accumulate so that several rows feeding the same bar add up.
                            ' For example, a code "55" row with Qtde 4 and a code "57" row with
                            ' Qtde 6, both with IND_OPER "0", leave this bar at 10.
                            Me.barPendente550.Value = Me.barPendente550.Value + Val(dtMain.Rows(i)("Qtde").ToString.Trim)
                        Else
                            Me.barPendente551.Value = Me.barPendente551.Value + Val(dtMain.Rows(i)("Qtde").ToString.Trim)
                        End If

                    ElseIf dtMain.Rows(i)("COD_MOD").ToString.Trim = "57" Or dtMain.Rows(i)("COD_MOD").ToString.Trim = "67" Then

                        ' Codes "57" and "67" use the same IND_OPER split as "55", so all three
                        ' codes feed the same two bars.
                        If dtMain.Rows(i)("IND_OPER").ToString.Trim = "0" Then
                            Me.barPendente550.Value = Me.barPendente550.Value + Val(dtMain.Rows(i)("Qtde").ToString.Trim)
                        Else
                            Me.barPendente551.Value = Me.barPendente551.Value + Val(dtMain.Rows(i)("Qtde").ToString.Trim)
                        End If

                    ElseIf ModSuportada.IndexOf(dtMain.Rows(i)("COD_MOD").ToString.Trim) >= 0 Then

                        ' Rows in this branch, and in the "66" and "62" branches, whose IND_OPER
                        ' is anything other than "0" are skipped and appear in no bar or total.
                        If dtMain.Rows(i)("IND_OPER").ToString.Trim = "0" Then
                            Me.barPendente550.Value = Me.barPendente550.Value + Val(dtMain.Rows(i)("Qtde").ToString.Trim)
                        End If

                    ElseIf dtMain.Rows(i)("COD_MOD").ToString.Trim = "66" Then

                        If dtMain.Rows(i)("IND_OPER").ToString.Trim = "0" Then
                            Me.barPendente550.Value = Me.barPendente550.Value + Val(dtMain.Rows(i)("Qtde").ToString.Trim)
                        End If

                    ElseIf dtMain.Rows(i)("COD_MOD").ToString.Trim = "62" Then

                        If dtMain.Rows(i)("IND_OPER").ToString.Trim = "0" Then
                            Me.barPendente550.Value = Me.barPendente550.Value + Val(dtMain.Rows(i)("Qtde").ToString.Trim)
                        End If

                    ElseIf dtMain.Rows(i)("COD_MOD").ToString.Trim = "59" Then
                        Me.barPendente59.Value = Val(dtMain.Rows(i)("Qtde").ToString.Trim)

                    ElseIf dtMain.Rows(i)("COD_MOD").ToString.Trim = "65" Then
                        Me.barPendente65.Value = Val(dtMain.Rows(i)("Qtde").ToString.Trim)
                    End If

                ElseIf dtMain.Rows(i)("Status").ToString.Trim = "2" Then
                    '2 - EM ANDAMENTO

                    If dtMain.Rows(i)("COD_MOD").ToString.Trim = "2D" Then
                        ' Status "2" routes codes exactly as status "1" does, but into the
                        ' Andamento bars.
                        Me.barAndamento2D.Value = Val(dtMain.Rows(i)("Qtde").ToString.Trim)

                    ElseIf dtMain.Rows(i)("COD_MOD").ToString.Trim = "55" Then

                        If dtMain.Rows(i)("IND_OPER").ToString.Trim = "0" Then
                            Me.barAndamento550.Value = Me.barAndamento550.Value + Val(dtMain.Rows(i)("Qtde").ToString.Trim)
                        Else
                            Me.barAndamento551.Value = Me.barAndamento551.Value + Val(dtMain.Rows(i)("Qtde").ToString.Trim)
                        End If

                    ElseIf dtMain.Rows(i)("COD_MOD").ToString.Trim = "57" Or dtMain.Rows(i)("COD_MOD").ToString.Trim = "67" Then

                        If dtMain.Rows(i)("IND_OPER").ToString.Trim = "0" Then
                            Me.barAndamento550.Value = Me.barAndamento550.Value + Val(dtMain.Rows(i)("Qtde").ToString.Trim)
                        Else
                            Me.barAndamento551.Value = Me.barAndamento551.Value + Val(dtMain.Rows(i)("Qtde").ToString.Trim)
                        End If

                    ElseIf ModSuportada.IndexOf(dtMain.Rows(i)("COD_MOD").ToString.Trim) >= 0 Then

                        If dtMain.Rows(i)("IND_OPER").ToString.Trim = "0" Then
                            Me.barAndamento550.Value = Me.barAndamento550.Value + Val(dtMain.Rows(i)("Qtde").ToString.Trim)
                        End If

                    ElseIf dtMain.Rows(i)("COD_MOD").ToString.Trim = "66" Then

                        If dtMain.Rows(i)("IND_OPER").ToString.Trim = "0" Then
                            Me.barAndamento550.Value = Me.barAndamento550.Value + Val(dtMain.Rows(i)("Qtde").ToString.Trim)
                        End If

                    ElseIf dtMain.Rows(i)("COD_MOD").ToString.Trim = "62" Then

                        If dtMain.Rows(i)("IND_OPER").ToString.Trim = "0" Then
                            Me.barAndamento550.Value = Me.barAndamento550.Value + Val(dtMain.Rows(i)("Qtde").ToString.Trim)
                        End If

                    ElseIf dtMain.Rows(i)("COD_MOD").ToString.Trim = "59" Then
                        Me.barAndamento59.Value = Val(dtMain.Rows(i)("Qtde").ToString.Trim)

                    ElseIf dtMain.Rows(i)("COD_MOD").ToString.Trim = "65" Then
                        Me.barAndamento65.Value = Val(dtMain.Rows(i)("Qtde").ToString.Trim)
                    End If

                ElseIf dtMain.Rows(i)("Status").ToString.Trim = "4" Then
                    '4 - AGUARDANDO INTERVENÇÃO

                    If dtMain.Rows(i)("COD_MOD").ToString.Trim = "2D" Then
                        ' Status "4" uses the same code routing, into the Intervencao bars.
                        Me.barIntervencao2D.Value = Val(dtMain.Rows(i)("Qtde").ToString.Trim)

                    ElseIf dtMain.Rows(i)("COD_MOD").ToString.Trim = "55" Then

                        If dtMain.Rows(i)("IND_OPER").ToString.Trim = "0" Then
                            Me.barIntervencao550.Value = Me.barIntervencao550.Value + Val(dtMain.Rows(i)("Qtde").ToString.Trim)
                        Else
                            Me.barIntervencao551.Value = Me.barIntervencao551.Value + Val(dtMain.Rows(i)("Qtde").ToString.Trim)
                        End If

                    ElseIf dtMain.Rows(i)("COD_MOD").ToString.Trim = "57" Or dtMain.Rows(i)("COD_MOD").ToString.Trim = "67" Then

                        If dtMain.Rows(i)("IND_OPER").ToString.Trim = "0" Then
                            Me.barIntervencao550.Value = Me.barIntervencao550.Value + Val(dtMain.Rows(i)("Qtde").ToString.Trim)
                        Else
                            Me.barIntervencao551.Value = Me.barIntervencao551.Value + Val(dtMain.Rows(i)("Qtde").ToString.Trim)
                        End If

                    ElseIf ModSuportada.IndexOf(dtMain.Rows(i)("COD_MOD").ToString.Trim) >= 0 Then

                        If dtMain.Rows(i)("IND_OPER").ToString.Trim = "0" Then
                            Me.barIntervencao550.Value = Me.barIntervencao550.Value + Val(dtMain.Rows(i)("Qtde").ToString.Trim)
                        End If

                    ElseIf dtMain.Rows(i)("COD_MOD").ToString.Trim = "66" Then

                        If dtMain.Rows(i)("IND_OPER").ToString.Trim = "0" Then
                            Me.barIntervencao550.Value = Me.barIntervencao550.Value + Val(dtMain.Rows(i)("Qtde").ToString.Trim)
                        End If

                    ElseIf dtMain.Rows(i)("COD_MOD").ToString.Trim = "62" Then

                        If dtMain.Rows(i)("IND_OPER").ToString.Trim = "0" Then
                            Me.barIntervencao550.Value = Me.barIntervencao550.Value + Val(dtMain.Rows(i)("Qtde").ToString.Trim)
                        End If

                    ElseIf dtMain.Rows(i)("COD_MOD").ToString.Trim = "59" Then
                        Me.barIntervencao59.Value = Val(dtMain.Rows(i)("Qtde").ToString.Trim)

                    ElseIf dtMain.Rows(i)("COD_MOD").ToString.Trim = "65" Then
                        Me.barIntervencao65.Value = Val(dtMain.Rows(i)("Qtde").ToString.Trim)
                    End If

                ElseIf dtMain.Rows(i)("Status").ToString.Trim = "5" Then
                    'ERRO

                    If dtMain.Rows(i)("COD_MOD").ToString.Trim = "2D" Then
                        ' Status "5" uses the same code routing, into the Erro bars.
                        Me.barErro2D.Value = Val(dtMain.Rows(i)("Qtde").ToString.Trim)

                    ElseIf dtMain.Rows(i)("COD_MOD").ToString.Trim = "55" Then

                        If dtMain.Rows(i)("IND_OPER").ToString.Trim = "0" Then
                            Me.barErro550.Value = Me.barErro550.Value + Val(dtMain.Rows(i)("Qtde").ToString.Trim)
                        Else
                            Me.barErro551.Value = Me.barErro551.Value + Val(dtMain.Rows(i)("Qtde").ToString.Trim)
                        End If

                    ElseIf dtMain.Rows(i)("COD_MOD").ToString.Trim = "57" Or dtMain.Rows(i)("COD_MOD").ToString.Trim = "67" Then

                        If dtMain.Rows(i)("IND_OPER").ToString.Trim = "0" Then
                            Me.barErro550.Value = Me.barErro550.Value + Val(dtMain.Rows(i)("Qtde").ToString.Trim)
                        Else
                            Me.barErro551.Value = Me.barErro551.Value + Val(dtMain.Rows(i)("Qtde").ToString.Trim)
                        End If

                    ElseIf ModSuportada.IndexOf(dtMain.Rows(i)("COD_MOD").ToString.Trim) >= 0 Then

                        If dtMain.Rows(i)("IND_OPER").ToString.Trim = "0" Then
                            Me.barErro550.Value = Me.barErro550.Value + Val(dtMain.Rows(i)("Qtde").ToString.Trim)
                        End If

                    ElseIf dtMain.Rows(i)("COD_MOD").ToString.Trim = "66" Then

                        If dtMain.Rows(i)("IND_OPER").ToString.Trim = "0" Then
                            Me.barErro550.Value = Me.barErro550.Value + Val(dtMain.Rows(i)("Qtde").ToString.Trim)
                        End If

                    ElseIf dtMain.Rows(i)("COD_MOD").ToString.Trim = "62" Then

                        If dtMain.Rows(i)("IND_OPER").ToString.Trim = "0" Then
                            Me.barErro550.Value = Me.barErro550.Value + Val(dtMain.Rows(i)("Qtde").ToString.Trim)
                        End If

                    ElseIf dtMain.Rows(i)("COD_MOD").ToString.Trim = "59" Then
                        Me.barErro59.Value = Val(dtMain.Rows(i)("Qtde").ToString.Trim)

                    ElseIf dtMain.Rows(i)("COD_MOD").ToString.Trim = "65" Then
                        Me.barErro65.Value = Val(dtMain.Rows(i)("Qtde").ToString.Trim)
                    End If

                ElseIf dtMain.Rows(i)("Status").ToString.Trim = "6" Then
                    'BLOQUEADO

                    If dtMain.Rows(i)("COD_MOD").ToString.Trim = "2D" Then
                        ' Status "6" uses the same code routing, into the Bloqueado bars. Status
                        ' "7" below only adds to QTDE.
                        Me.barBloqueado2D.Value = Val(dtMain.Rows(i)("Qtde").ToString.Trim)

                    ElseIf dtMain.Rows(i)("COD_MOD").ToString.Trim = "55" Then

                        If dtMain.Rows(i)("IND_OPER").ToString.Trim = "0" Then
                            Me.barBloqueado550.Value = Me.barBloqueado550.Value + Val(dtMain.Rows(i)("Qtde").ToString.Trim)
                        Else
                            Me.barBloqueado551.Value = Me.barBloqueado551.Value + Val(dtMain.Rows(i)("Qtde").ToString.Trim)
                        End If

                    ElseIf dtMain.Rows(i)("COD_MOD").ToString.Trim = "57" Or dtMain.Rows(i)("COD_MOD").ToString.Trim = "67" Then

                        If dtMain.Rows(i)("IND_OPER").ToString.Trim = "0" Then
                            Me.barBloqueado550.Value = Me.barBloqueado550.Value + Val(dtMain.Rows(i)("Qtde").ToString.Trim)
                        Else
                            Me.barBloqueado551.Value = Me.barBloqueado551.Value + Val(dtMain.Rows(i)("Qtde").ToString.Trim)
                        End If

                    ElseIf ModSuportada.IndexOf(dtMain.Rows(i)("COD_MOD").ToString.Trim) >= 0 Then

                        If dtMain.Rows(i)("IND_OPER").ToString.Trim = "0" Then
                            Me.barBloqueado550.Value = Me.barBloqueado550.Value + Val(dtMain.Rows(i)("Qtde").ToString.Trim)
                        End If

                    ElseIf dtMain.Rows(i)("COD_MOD").ToString.Trim = "66" Then

                        If dtMain.Rows(i)("IND_OPER").ToString.Trim = "0" Then
                            Me.barBloqueado550.Value = Me.barBloqueado550.Value + Val(dtMain.Rows(i)("Qtde").ToString.Trim)
                        End If

                    ElseIf dtMain.Rows(i)("COD_MOD").ToString.Trim = "62" Then

                        If dtMain.Rows(i)("IND_OPER").ToString.Trim = "0" Then
                            Me.barBloqueado550.Value = Me.barBloqueado550.Value + Val(dtMain.Rows(i)("Qtde").ToString.Trim)
                        End If

                    ElseIf dtMain.Rows(i)("COD_MOD").ToString.Trim = "59" Then
                        Me.barBloqueado59.Value = Val(dtMain.Rows(i)("Qtde").ToString.Trim)

                    ElseIf dtMain.Rows(i)("COD_MOD").ToString.Trim = "65" Then
                        Me.barBloqueado65.Value = Val(dtMain.Rows(i)("Qtde").ToString.Trim)
                    End If

                ElseIf dtMain.Rows(i)("Status").ToString.Trim = "7" Then
                    'CANCELAMENTO
                    QTDE = QTDE + Val(dtMain.Rows(i)("Qtde").ToString.Trim)
                End If

            Next

            ' Group totals are read back from the bars, so they include both assigned and
            ' accumulated values. Example: Pendente bars 2D=3, 550=10, 551=2, 59=0 and 65=5 give
            ' 20, each Pendente bar then gets Maximum 20, and the 550 bar shows half full.
            Qtde_Pendente = Me.barPendente2D.Value + Me.barPendente550.Value + Me.barPendente551.Value + Me.barPendente59.Value + Me.barPendente65.Value

            ' Lowering Maximum here cannot fall below Value, because each bar's Value is part of
            ' the sum. When the group is empty the sum is 0, and a bar with Maximum 0 and Value 0
            ' shows empty.
            Me.barPendente2D.Maximum = CInt(Qtde_Pendente)
            Me.barPendente550.Maximum = CInt(Qtde_Pendente)
            Me.barPendente551.Maximum = CInt(Qtde_Pendente)
            Me.barPendente59.Maximum = CInt(Qtde_Pendente)
            Me.barPendente65.Maximum = CInt(Qtde_Pendente)

            ' Andamento, Intervencao, Erro and Bloqueado get the same rescaling. Each bar in a
            ' group is sized against its own status group, not against all tickets.
            Qtde_Andamento = Me.barAndamento2D.Value + Me.barAndamento550.Value + Me.barAndamento551.Value + Me.barAndamento59.Value + Me.barAndamento65.Value

            Me.barAndamento2D.Maximum = CInt(Qtde_Andamento)
            Me.barAndamento550.Maximum = CInt(Qtde_Andamento)
            Me.barAndamento551.Maximum = CInt(Qtde_Andamento)
            Me.barAndamento59.Maximum = CInt(Qtde_Andamento)
            Me.barAndamento65.Maximum = CInt(Qtde_Andamento)

            Qtde_Intervencao = Me.barIntervencao2D.Value + Me.barIntervencao550.Value + Me.barIntervencao551.Value + Me.barIntervencao59.Value + Me.barIntervencao65.Value

            Me.barIntervencao2D.Maximum = CInt(Qtde_Intervencao)
            Me.barIntervencao550.Maximum = CInt(Qtde_Intervencao)
            Me.barIntervencao551.Maximum = CInt(Qtde_Intervencao)
            Me.barIntervencao59.Maximum = CInt(Qtde_Intervencao)
            Me.barIntervencao65.Maximum = CInt(Qtde_Intervencao)

            Qtde_Erro = Me.barErro2D.Value + Me.barErro550.Value + Me.barErro551.Value + Me.barErro59.Value + Me.barErro65.Value

            Me.barErro2D.Maximum = CInt(Qtde_Erro)
            Me.barErro550.Maximum = CInt(Qtde_Erro)
            Me.barErro551.Maximum = CInt(Qtde_Erro)
            Me.barErro59.Maximum = CInt(Qtde_Erro)
            Me.barErro65.Maximum = CInt(Qtde_Erro)

            Qtde_Bloqueado = Me.barBloqueado2D.Value + Me.barBloqueado550.Value + Me.barBloqueado551.Value + Me.barBloqueado59.Value + Me.barBloqueado65.Value

            Me.barBloqueado2D.Maximum = CInt(Qtde_Bloqueado)
            Me.barBloqueado550.Maximum = CInt(Qtde_Bloqueado)
            Me.barBloqueado551.Maximum = CInt(Qtde_Bloqueado)
            Me.barBloqueado59.Maximum = CInt(Qtde_Bloqueado)
            Me.barBloqueado65.Maximum = CInt(Qtde_Bloqueado)

            ' The grand total adds cancellations (QTDE) to the five status groups. Example:
            ' Pendente 20, Andamento 5, Erro 5, cancellations 10 and the rest 0 give 40, so
            ' barPendente shows half full and barCancelamento a quarter.
            QTDE_TOTAL = Qtde_Pendente + Qtde_Andamento + Qtde_Intervencao + Qtde_Erro + Qtde_Bloqueado + QTDE

            Me.barPendente.Maximum = CInt(QTDE_TOTAL)
            Me.barAndamento.Maximum = CInt(QTDE_TOTAL)
            Me.barIntervencao.Maximum = CInt(QTDE_TOTAL)
            Me.barErro.Maximum = CInt(QTDE_TOTAL)
            Me.barBloqueado.Maximum = CInt(QTDE_TOTAL)
            Me.barCancelamento.Maximum = CInt(QTDE_TOTAL)

            ' Values are set after Maximum. Each group sum is part of QTDE_TOTAL, so none of them
            ' can exceed it.
            Me.barPendente.Value = CInt(Qtde_Pendente)
            Me.barAndamento.Value = CInt(Qtde_Andamento)
            Me.barIntervencao.Value = CInt(Qtde_Intervencao)
            Me.barErro.Value = CInt(Qtde_Erro)
            Me.barBloqueado.Value = CInt(Qtde_Bloqueado)
            ' barCancelamento shows QTDE, the status "7" count, which has no breakdown by code.
            Me.barCancelamento.Value = CInt(QTDE)

            ' Each counter shows its bar's Value in parentheses, for example "(20)", so the
            ' counters always match what the bars hold.
            Me.txtPendente.Text = "(" & Me.barPendente.Value & ")"
            Me.txtAndamento.Text = "(" & Me.barAndamento.Value & ")"
            Me.txtIntervencao.Text = "(" & Me.barIntervencao.Value & ")"
            Me.txtErro.Text = "(" & Me.barErro.Value & ")"
            Me.txtBloqueado.Text = "(" & Me.barBloqueado.Value & ")"
            Me.txtCancelamento.Text = "(" & Me.barCancelamento.Value & ")"

            Me.txtPendente2D.Text = "(" & Me.barPendente2D.Value & ")"
            Me.txtPendente550.Text = "(" & Me.barPendente550.Value & ")"
            Me.txtPendente551.Text = "(" & Me.barPendente551.Value & ")"
            Me.txtPendente59.Text = "(" & Me.barPendente59.Value & ")"
            Me.txtPendente65.Text = "(" & Me.barPendente65.Value & ")"

            Me.txtAndamento2D.Text = "(" & Me.barAndamento2D.Value & ")"
            Me.txtAndamento550.Text = "(" & Me.barAndamento550.Value & ")"
            Me.txtAndamento551.Text = "(" & Me.barAndamento551.Value & ")"
            Me.txtAndamento59.Text = "(" & Me.barAndamento59.Value & ")"
            Me.txtAndamento65.Text = "(" & Me.barAndamento65.Value & ")"

            Me.txtIntervencao2D.Text = "(" & Me.barIntervencao2D.Value & ")"
            Me.txtIntervencao550.Text = "(" & Me.barIntervencao550.Value & ")"
            Me.txtIntervencao551.Text = "(" & Me.barIntervencao551.Value & ")"
            Me.txtIntervencao59.Text = "(" & Me.barIntervencao59.Value & ")"
            Me.txtIntervencao65.Text = "(" & Me.barIntervencao65.Value & ")"

            Me.txtErro2D.Text = "(" & Me.barErro2D.Value & ")"
            Me.txtErro550.Text = "(" & Me.barErro550.Value & ")"
            Me.txtErro551.Text = "(" & Me.barErro551.Value & ")"
            Me.txtErro59.Text = "(" & Me.barErro59.Value & ")"
            Me.txtErro65.Text = "(" & Me.barErro65.Value & ")"

            Me.txtBloqueado2D.Text = "(" & Me.barBloqueado2D.Value & ")"
            Me.txtBloqueado550.Text = "(" & Me.barBloqueado550.Value & ")"
            Me.txtBloqueado551.Text = "(" & Me.barBloqueado551.Value & ")"
            Me.txtBloqueado59.Text = "(" & Me.barBloqueado59.Value & ")"
            Me.txtBloqueado65.Text = "(" & Me.barBloqueado65.Value & ")"

            ' Only the first row's QtdeNaFrente is read. The note appears only when both that
            ' count and the pending total are non-zero. When the column exists but either is zero,
            ' or there are no rows, the note is hidden.
            If dtMain.Columns.Contains("QtdeNaFrente") Then
                lblPendente.Text = "Pendente:"
                lblQtdeAntes.Visible = False
                If dtMain.Rows.Count <> 0 Then
                    If Val(dtMain.Rows(0)("QtdeNaFrente").ToString) <> 0 And barPendente.Value <> 0 Then
                        lblPendente.Text = "(*) Pendente:"
                        lblQtdeAntes.Text = "(*) Existem [" & dtMain.Rows(0)("QtdeNaFrente").ToString & "] Tickets à serem processados antes do 1o. Ticket deste(s) centralizador(res)"
                        lblQtdeAntes.Visible = True
                    End If
                End If
            Else
                lblPendente.Text = "Pendente:"
                lblQtdeAntes.Visible = False
            End If

            'AGORA OS 10 PRIMEIROS
            Dim dtMaiorAging As New DataTable
            ' Unlike the first query, this call receives only the profile and the centralizer
            ' combo, not the inbox selection or the date range. Its rows are expected to carry
            ' CaixaEntrada, Centralizador and Qtde, and they fill the slots in the order they are
            ' returned.
            TSPED.RefreshDashBoardTop10(Diversos.ConnectionStringDB2, Me.PerfilUsuario, dtMaiorAging, Me.cmbCentralizador)

            Dim Perms As New List(Of String)
            ' Perms is filled with the user's inbox permission strings. The filter below requires
            ' each string to contain a "-" and matches against the piece after the first one.
            TSPED.PopularCaixaEntradaPermissoes(Diversos.ConnectionStringDB2, Diversos.UsuarioLogin, Diversos.AdminUser, Perms)

' After a row is removed, control jumps back here and the scan restarts from row 0. This is needed
' because the For bound was fixed when the loop began and the removal shifted the remaining rows.
' The loop ends only after a full pass removes nothing.
Inicio:
            For i As Integer = 0 To dtMaiorAging.Rows.Count - 1 Step 1

                Dim Encontrou As Boolean = False

                For ii As Integer = 0 To Perms.Count - 1 Step 1

                    ' A row is kept when any permission's second hyphen piece contains the first
                    ' 14 characters of CaixaEntrada. For example, permission "x-ABCDEFGHIJKLMNOP"
                    ' keeps a row whose CaixaEntrada starts with "ABCDEFGHIJKLMN". A CaixaEntrada
                    ' shorter than 14 characters, or a permission without "-", throws and ends the
                    ' refresh in Catch.
                    If Perms(ii).Split("-")(1).ToString.Contains(dtMaiorAging.Rows(i)("CaixaEntrada").ToString.Substring(0, 14)) Then
                        Encontrou = True
                        Exit For
                    End If

                Next

                ' With an empty Perms list, Encontrou stays False for every row. Every row is then
                ' removed and no slot is shown.
                If Not Encontrou Then
                    dtMaiorAging.Rows.Remove(dtMaiorAging.Rows(i))
                    GoTo Inicio
                End If

            Next

            ' QTDE_TOTAL is reset so the top-aging bars are scaled against the sum of the
            ' remaining rows only, not against the grand total computed above.
            QTDE_TOTAL = 0

            ' Row 0 fills slot 10 and row 9 fills slot 1, so the control numbering runs opposite
            ' to the row order. Rows past the tenth get no slot, but their Qtde is still added to
            ' QTDE_TOTAL below.
            For i As Integer = 0 To dtMaiorAging.Rows.Count - 1 Step 1

                If i = 0 Then
                    ' The label text is the first 50 characters of the inbox text, then four
                    ' spaces, then the centralizer text.
                    Me.lblQT10.Text = Microsoft.VisualBasic.Mid(dtMaiorAging.Rows(i)("CaixaEntrada").ToString.Trim, 1, 50) & "    " & dtMaiorAging.Rows(i)("Centralizador").ToString.Trim
                    ' The Tag joins two parts with "|": the first space-separated word of
                    ' CaixaEntrada and the centralizer with parentheses removed. For example, "ABC
                    ' inbox" and "(X1)" give "ABC|X1". Every slot builds its Tag the same way.
                    Me.barQT10.Tag = dtMaiorAging.Rows(i)("CaixaEntrada").ToString.Trim.Split(" ")(0).Trim & "|" & dtMaiorAging.Rows(i)("Centralizador").ToString.Trim.Replace("(", "").Replace(")", "")
                    ' This Value is set while Maximum is still the temporary 10000000, which is
                    ' why the real Maximum is applied only after this loop.
                    Me.barQT10.Value = CInt(Val(dtMaiorAging.Rows(i)("Qtde").ToString.Trim))
                    Me.txtQT10.Text = "(" & Val(dtMaiorAging.Rows(i)("Qtde").ToString.Trim) & ")"
                    Me.barQT10.Visible = True

                ElseIf i = 1 Then
                    Me.lblQT9.Text = Microsoft.VisualBasic.Mid(dtMaiorAging.Rows(i)("CaixaEntrada").ToString.Trim, 1, 50) & "    " & dtMaiorAging.Rows(i)("Centralizador").ToString.Trim
                    Me.barQT9.Tag = dtMaiorAging.Rows(i)("CaixaEntrada").ToString.Trim.Split(" ")(0).Trim & "|" & dtMaiorAging.Rows(i)("Centralizador").ToString.Trim.Replace("(", "").Replace(")", "")
                    Me.barQT9.Value = CInt(Val(dtMaiorAging.Rows(i)("Qtde").ToString.Trim))
                    Me.txtQT9.Text = "(" & Val(dtMaiorAging.Rows(i)("Qtde").ToString.Trim) & ")"
                    Me.barQT9.Visible = True

                ElseIf i = 2 Then
                    Me.lblQT8.Text = Microsoft.VisualBasic.Mid(dtMaiorAging.Rows(i)("CaixaEntrada").ToString.Trim, 1, 50) & "    " & dtMaiorAging.Rows(i)("Centralizador").ToString.Trim
                    Me.barQT8.Tag = dtMaiorAging.Rows(i)("CaixaEntrada").ToString.Trim.Split(" ")(0).Trim & "|" & dtMaiorAging.Rows(i)("Centralizador").ToString.Trim.Replace("(", "").Replace(")", "")
                    Me.barQT8.Value = CInt(Val(dtMaiorAging.Rows(i)("Qtde").ToString.Trim))
                    Me.txtQT8.Text = "(" & Val(dtMaiorAging.Rows(i)("Qtde").ToString.Trim) & ")"
                    Me.barQT8.Visible = True

                ElseIf i = 3 Then
                    Me.lblQT7.Text = Microsoft.VisualBasic.Mid(dtMaiorAging.Rows(i)("CaixaEntrada").ToString.Trim, 1, 50) & "    " & dtMaiorAging.Rows(i)("Centralizador").ToString.Trim
                    Me.barQT7.Tag = dtMaiorAging.Rows(i)("CaixaEntrada").ToString.Trim.Split(" ")(0).Trim & "|" & dtMaiorAging.Rows(i)("Centralizador").ToString.Trim.Replace("(", "").Replace(")", "")
                    Me.barQT7.Value = CInt(Val(dtMaiorAging.Rows(i)("Qtde").ToString.Trim))
                    Me.txtQT7.Text = "(" & Val(dtMaiorAging.Rows(i)("Qtde").ToString.Trim) & ")"
                    Me.barQT7.Visible = True

                ElseIf i = 4 Then
                    Me.lblQT6.Text = Microsoft.VisualBasic.Mid(dtMaiorAging.Rows(i)("CaixaEntrada").ToString.Trim, 1, 50) & "    " & dtMaiorAging.Rows(i)("Centralizador").ToString.Trim
                    Me.barQT6.Tag = dtMaiorAging.Rows(i)("CaixaEntrada").ToString.Trim.Split(" ")(0).Trim & "|" & dtMaiorAging.Rows(i)("Centralizador").ToString.Trim.Replace("(", "").Replace(")", "")
                    Me.barQT6.Value = CInt(Val(dtMaiorAging.Rows(i)("Qtde").ToString.Trim))
                    Me.txtQT6.Text = "(" & Val(dtMaiorAging.Rows(i)("Qtde").ToString.Trim) & ")"
                    Me.barQT6.Visible = True

                ElseIf i = 5 Then
                    Me.lblQT5.Text = Microsoft.VisualBasic.Mid(dtMaiorAging.Rows(i)("CaixaEntrada").ToString.Trim, 1, 50) & "    " & dtMaiorAging.Rows(i)("Centralizador").ToString.Trim
                    Me.barQT5.Tag = dtMaiorAging.Rows(i)("CaixaEntrada").ToString.Trim.Split(" ")(0).Trim & "|" & dtMaiorAging.Rows(i)("Centralizador").ToString.Trim.Replace("(", "").Replace(")", "")
                    Me.barQT5.Value = CInt(Val(dtMaiorAging.Rows(i)("Qtde").ToString.Trim))
                    Me.txtQT5.Text = "(" & Val(dtMaiorAging.Rows(i)("Qtde").ToString.Trim) & ")"
                    Me.barQT5.Visible = True

                ElseIf i = 6 Then
                    Me.lblQT4.Text = Microsoft.VisualBasic.Mid(dtMaiorAging.Rows(i)("CaixaEntrada").ToString.Trim, 1, 50) & "    " & dtMaiorAging.Rows(i)("Centralizador").ToString.Trim
                    Me.barQT4.Tag = dtMaiorAging.Rows(i)("CaixaEntrada").ToString.Trim.Split(" ")(0).Trim & "|" & dtMaiorAging.Rows(i)("Centralizador").ToString.Trim.Replace("(", "").Replace(")", "")
                    Me.barQT4.Value = CInt(Val(dtMaiorAging.Rows(i)("Qtde").ToString.Trim))
                    Me.txtQT4.Text = "(" & Val(dtMaiorAging.Rows(i)("Qtde").ToString.Trim) & ")"
                    Me.barQT4.Visible = True

                ElseIf i = 7 Then
                    Me.lblQT3.Text = Microsoft.VisualBasic.Mid(dtMaiorAging.Rows(i)("CaixaEntrada").ToString.Trim, 1, 50) & "    " & dtMaiorAging.Rows(i)("Centralizador").ToString.Trim
                    Me.barQT3.Tag = dtMaiorAging.Rows(i)("CaixaEntrada").ToString.Trim.Split(" ")(0).Trim & "|" & dtMaiorAging.Rows(i)("Centralizador").ToString.Trim.Replace("(", "").Replace(")", "")
                    Me.barQT3.Value = CInt(Val(dtMaiorAging.Rows(i)("Qtde").ToString.Trim))
                    Me.txtQT3.Text = "(" & Val(dtMaiorAging.Rows(i)("Qtde").ToString.Trim) & ")"
                    Me.barQT3.Visible = True

                ElseIf i = 8 Then
                    Me.lblQT2.Text = Microsoft.VisualBasic.Mid(dtMaiorAging.Rows(i)("CaixaEntrada").ToString.Trim, 1, 50) & "    " & dtMaiorAging.Rows(i)("Centralizador").ToString.Trim
                    Me.barQT2.Tag = dtMaiorAging.Rows(i)("CaixaEntrada").ToString.Trim.Split(" ")(0).Trim & "|" & dtMaiorAging.Rows(i)("Centralizador").ToString.Trim.Replace("(", "").Replace(")", "")
                    Me.barQT2.Value = CInt(Val(dtMaiorAging.Rows(i)("Qtde").ToString.Trim))
                    Me.txtQT2.Text = "(" & Val(dtMaiorAging.Rows(i)("Qtde").ToString.Trim) & ")"
                    Me.barQT2.Visible = True

                ElseIf i = 9 Then
                    Me.lblQT1.Text = Microsoft.VisualBasic.Mid(dtMaiorAging.Rows(i)("CaixaEntrada").ToString.Trim, 1, 50) & "    " & dtMaiorAging.Rows(i)("Centralizador").ToString.Trim
                    Me.barQT1.Tag = dtMaiorAging.Rows(i)("CaixaEntrada").ToString.Trim.Split(" ")(0).Trim & "|" & dtMaiorAging.Rows(i)("Centralizador").ToString.Trim.Replace("(", "").Replace(")", "")
                    Me.barQT1.Value = CInt(Val(dtMaiorAging.Rows(i)("Qtde").ToString.Trim))
                    Me.txtQT1.Text = "(" & Val(dtMaiorAging.Rows(i)("Qtde").ToString.Trim) & ")"
                    Me.barQT1.Visible = True

                End If

                ' Every remaining row is summed, including rows beyond the tenth slot.
                QTDE_TOTAL = QTDE_TOTAL + Val(dtMaiorAging.Rows(i)("Qtde").ToString.Trim)

            Next

            ' Each visible slot's Value is one row's Qtde, which is part of this sum, so lowering
            ' Maximum cannot fall below any Value.
            Me.barQT10.Maximum = CInt(QTDE_TOTAL)
            Me.barQT9.Maximum = CInt(QTDE_TOTAL)
            Me.barQT8.Maximum = CInt(QTDE_TOTAL)
            Me.barQT7.Maximum = CInt(QTDE_TOTAL)
            Me.barQT6.Maximum = CInt(QTDE_TOTAL)
            Me.barQT5.Maximum = CInt(QTDE_TOTAL)
            Me.barQT4.Maximum = CInt(QTDE_TOTAL)
            Me.barQT3.Maximum = CInt(QTDE_TOTAL)
            Me.barQT2.Maximum = CInt(QTDE_TOTAL)
            Me.barQT1.Maximum = CInt(QTDE_TOTAL)

            ' Only profile "6" runs this block. For other profiles, cmbCaixaEntrada keeps its
            ' current selection and dtMaiorAging is not changed further.
            If Me.PerfilUsuario = "6" Then
                'SE O PERFIL DO USUARIO FOR "DUAS ETAPAS", UTILIZO O CENTRALIZADOR DO TOP 10 PARA SELECIONAR A CAIXA DE ENTRADA DELE NA GRID

                Dim Achou As Boolean = False

                ' Rows are visited from last to first so that RemoveAt(i) only shifts rows already
                ' visited. A forward loop would skip the row after each removal.
                For i As Integer = dtMaiorAging.Rows.Count - 1 To 0 Step -1

                    Dim Encontrou As Boolean = False

                    For ii As Integer = 0 To Me.cmbCaixaEntrada.Items.Count - 1 Step 1

                        ' A combo item matches when the text after its last "-" equals the first
                        ' space-separated word of CaixaEntrada; an item with no "-" is compared
                        ' whole. Each matching item is selected in turn, so for each row the last
                        ' match in the combo wins.
                        If Me.cmbCaixaEntrada.Items(ii).ToString.Split("-")(Me.cmbCaixaEntrada.Items(ii).ToString.Split("-").Length - 1) = dtMaiorAging.Rows(i)("CaixaEntrada").ToString.Trim.Split(" ")(0) Then
                            Me.cmbCaixaEntrada.SelectedIndex = ii
                            Achou = True
                            Encontrou = True
                        End If

                    Next

                    ' Rows whose inbox has no matching item in the combo are dropped from
                    ' dtMaiorAging.
                    If Not Encontrou Then
                        dtMaiorAging.Rows.RemoveAt(i)
                    End If

                Next

                ' This final assignment replaces whatever the matching loop selected. Whenever at
                ' least one inbox matched, the first combo entry ends up selected.
                If Achou Then
                    'se achei pelo menos uma caixa de entrada, apresento a primeira
                    Me.cmbCaixaEntrada.SelectedIndex = 0
                End If

            End If

            'aqui limpo o DataGrid1
            Me.DataGridView1.Columns.Clear()
            ' Grid columns are cleared and the tab caption is reset to "GRID", so results from a
            ' previous selection no longer show after the refresh.
            Me.tabGRID.Text = "GRID"

            Dim TSPED2 As New TSPED
            ' The centralizer argument is the text after the last "-" in cmbCentralizador.Text, so
            ' "A-B-C" gives "C" and text without "-" is passed whole. This call runs after the
            ' profile "6" selection above and works on the same combo.
            TSPED2.PopularCaixaEntrada(Diversos.ConnectionStringDB2, Diversos.UsuarioLogin, Diversos.AdminUser, Me.cmbCaixaEntrada, Me.cmbCentralizador.Text.Split("-")(Me.cmbCentralizador.Text.Split("-").Length - 1), True)

        Catch ex As Exception
            ' An exception from either query, from the permission lookup or from row parsing ends
            ' the refresh here. Only its message is shown, without the stack trace.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)

        Finally
            ' This runs after success or after any exception. The Catch shows the error, and a
            ' failed refresh keeps whatever counts were set before the failure.
            Me.btnRefreshDashboard.Enabled = True
            chkHabilitarAutoRefreshDashTicketTSPED.Enabled = True
            txtMinutosAutoRefreshDashTicketTSPED.Enabled = True
            ' ResetTimerDashBoard is the only timer call after the Stop at the top. It runs after
            ' the button and auto-refresh controls are enabled again.
            ResetTimerDashBoard()
        End Try

    End Sub

End Class
