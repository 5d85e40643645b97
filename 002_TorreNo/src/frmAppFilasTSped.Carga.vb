' Sets up the TurboSped queue dashboard window. On load it stops both timers, centers the log
' panel over the grid, fills the status and centralizer filters, normalizes the auto-refresh
' settings and runs one manual refresh. Closing the window saves those settings. Users who are not
' internally authorized see only the dashboard and grid tabs.
Imports Microsoft.VisualBasic
Imports System.Data.OleDb
Imports System.Windows.Forms
Imports RaldaTor
Imports TORROREXFuncoes
Imports TorreNo.Funcoes
Imports System.Net.WebRequestMethods


Partial Public Class frmAppFilasTSped
    Inherits System.Windows.Forms.Form

    Private Sub frmAppFilasTSped_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        My.Settings.Save()
    End Sub
    Private Sub Form_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '=== PARADO INICIALMENTE...
        TimerDashboard.Stop()
        TimerDashboard.Enabled = False
        Me.lblProximaExecucao.Text = "-0-"

        TimerDashboardMonitor.Stop()
        TimerDashboardMonitor.Enabled = False
        ' 300000 ms is five minutes; the monitor timer only gets its interval here and stays
        ' stopped.
        TimerDashboardMonitor.Interval = 300000

        '========= POSICIONO O LOG NO CENTRO DO MEU DATAGRID
        grpLOG.Top = DataGridView1.Top + (DataGridView1.Height - grpLOG.Height) / 2
        ' Left is centered the same way as Top: grid Left 10, Width 400 and panel Width 200 give
        ' 10 + (400 - 200) / 2 = 110.
        grpLOG.Left = DataGridView1.Left + (DataGridView1.Width - grpLOG.Width) / 2
        '=======================================================================================

        cmbStatus.Items.Add("<Todos>")
        cmbStatus.Items.Add("Pendente (1)")
        cmbStatus.Items.Add("Em Andamento (2)")
        cmbStatus.Items.Add("Concluído (3)")
        cmbStatus.Items.Add("Intervenção (4)")
        cmbStatus.Items.Add("Erro Processamento (5)")
        cmbStatus.Items.Add("Bloqueado (6)")
        cmbStatus.Items.Add("Remover Escrituração (7)")
        cmbStatus.SelectedIndex = 0

        Call New TORROREXFuncoes.TSPED().PopularCentralizadores(Diversos.ConnectionStringDB2, Diversos.UsuarioLogin, cmbCentralizador, True, Diversos.PerfilUsuario)
        ' Index 0 is valid only if PopularCentralizadores added at least one item.
        cmbCentralizador.SelectedIndex = 0

        If Not FiltroCentralizador.Trim.Length = 0 Then
            ' Only the first 35 characters of the filter are matched, and FindString returns the
            ' first item that starts with them, or -1.
            cmbCentralizador.SelectedIndex = cmbCentralizador.FindString(Mid(FiltroCentralizador, 1, 35))
            If cmbCentralizador.SelectedIndex = -1 Then
                MsgBox("Centralizador Não Possui Caixas de Entrada Configuradas para TurboSped", vbExclamation, "MENSAGEM")
                ' Calling Close inside Load does not end this method, so Exit Sub stops the rest
                ' of the setup from running.
                Me.Close()
                Exit Sub
            End If
            cmbCentralizador.Enabled = False
        End If

        grpLOG.Visible = False

        ' Any value other than "S", including an empty one, becomes "N".
        If My.Settings.HabilitarAutoRefreshDashTicketTSPED <> "S" Then My.Settings.HabilitarAutoRefreshDashTicketTSPED = "N"
        ' Val returns 0 for empty or non-numeric text, so those cases also fall back to 5 minutes.
        If Val(My.Settings.MinutosAutoRefreshDashTicketTSPED) = 0 Then My.Settings.MinutosAutoRefreshDashTicketTSPED = 5
        AtualizaMsgStatusDashboard("Refesh Manual.")

        Me.txtMinutosAutoRefreshDashTicketTSPED.Text = My.Settings.MinutosAutoRefreshDashTicketTSPED
        Me.chkHabilitarAutoRefreshDashTicketTSPED.Checked = IIf(My.Settings.HabilitarAutoRefreshDashTicketTSPED = "S", True, False)

        ' Calls the refresh handler directly to fill the dashboard once when the window opens.
        btnRefreshDashboard_Click(Me.btnRefreshDashboard, e)

        If Not UsuarioInternoAutorizado(My.Settings.UsuarioLogin, Diversos.AdminUser) Then
            Me.TabControl1.TabPages.Clear()
            Me.TabControl1.TabPages.Add(Me.tabDashboard)
            Me.TabControl1.TabPages.Add(Me.tabGRID)
        Else
            ' Authorized users keep all tabs and get the monitor handler run as if the picture had
            ' been double-clicked.
            pctMon_DoubleClick(sender, e)
        End If
    End Sub
    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
        Me.Dispose()
    End Sub

End Class
