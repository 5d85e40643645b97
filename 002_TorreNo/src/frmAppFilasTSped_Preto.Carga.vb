' Sets up a dashboard form on load: it stops both dashboard timers, fills the status and
' centralizer filters, normalizes the auto-refresh settings, then runs a first refresh and limits
' the tabs by user authorization. A preset centralizer filter locks the centralizer combo, or
' closes the form when no entry matches. Settings are saved when the form closes.
Partial Public Class frmAppFilasTSped_Preto
    Inherits System.Windows.Forms.Form

#Region "METODOS DE CONTROLE DO FORM PAI"
    Private Sub frmAppFilasTSped_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        My.Settings.Save()
    End Sub
    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.TimerDashboard.Stop()
        Me.TimerDashboard.Enabled = False
        Me.lblProximaExecucao.Text = "-0-"

        Me.TimerDashboardMonitor.Stop()
        Me.TimerDashboardMonitor.Enabled = False
        ' 300000 ms, five minutes, but the timer is left stopped here.
        Me.TimerDashboardMonitor.Interval = (5 * 60) * 1000

        ' Centers the log group over the grid; for example, grid top 100 and height 400 with group
        ' height 200 gives top 200.
        Me.grpLOG.Top = Me.DataGridView1.Top + (Me.DataGridView1.Height - Me.grpLOG.Height) / 2
        Me.grpLOG.Left = Me.DataGridView1.Left + (Me.DataGridView1.Width - Me.grpLOG.Width) / 2

        Me.cmbStatus.Items.Add("<Todos>")
        Me.cmbStatus.Items.Add("Pendente (1)")
        Me.cmbStatus.Items.Add("Em Andamento (2)")
        Me.cmbStatus.Items.Add("Concluído (3)")
        Me.cmbStatus.Items.Add("Intervenção (4)")
        Me.cmbStatus.Items.Add("Erro Processamento (5)")
        Me.cmbStatus.Items.Add("Bloqueado (6)")
        Me.cmbStatus.Items.Add("Remover Escrituração (7)")

        Me.cmbStatus.SelectedIndex = 0

        Dim TSPED As New TORROREXFuncoes.TSPED
        TSPED.PopularCentralizadores(Diversos.ConnectionStringDB2, Diversos.UsuarioLogin, Me.cmbCentralizador, True, Diversos.PerfilUsuario)
        Me.cmbCentralizador.SelectedIndex = 0

        If Me.FiltroCentralizador.Trim.Length <> 0 Then
            ' FindString matches by prefix using the filter's first 35 characters and returns -1
            ' when nothing matches.
            Me.cmbCentralizador.SelectedIndex = Me.cmbCentralizador.FindString(Mid(Me.FiltroCentralizador, 1, 35))
            If Me.cmbCentralizador.SelectedIndex = -1 Then
                MsgBox("Centralizador Não Possui Caixas de Entrada Configuradas para TurboSped", MsgBoxStyle.Exclamation, "MENSAGEM")
                Me.Close()
                ' Exit Sub keeps the rest of the load from running on a form that is closing.
                Exit Sub
            End If
            Me.cmbCentralizador.Enabled = False
        End If

        Me.grpLOG.Visible = False

        ' Any value other than "S" becomes "N", so the checkbox below sees only these two values.
        If My.Settings.HabilitarAutoRefreshDashTicketTSPED <> "S" Then My.Settings.HabilitarAutoRefreshDashTicketTSPED = "N"
        ' Val gives 0 for empty or non-numeric text as well as "0", so each of these falls back to
        ' five minutes.
        If Val(My.Settings.MinutosAutoRefreshDashTicketTSPED) = 0 Then My.Settings.MinutosAutoRefreshDashTicketTSPED = "5"

        Me.AtualizaMsgStatusDashboard("Refesh Manual.")

        Me.txtMinutosAutoRefreshDashTicketTSPED.Text = My.Settings.MinutosAutoRefreshDashTicketTSPED
        Me.chkHabilitarAutoRefreshDashTicketTSPED.Checked = IIf(My.Settings.HabilitarAutoRefreshDashTicketTSPED = "S", True, False)

        ' Called only after the combos are filled and their selections are set.
        Me.btnRefreshDashboard_Click(Me.btnRefreshDashboard, e)

        If Not Funcoes.UsuarioInternoAutorizado(My.Settings.UsuarioLogin, Diversos.AdminUser) Then
            Me.TabControl1.TabPages.Clear()
            Me.TabControl1.TabPages.Add(Me.tabDashboard)
            Me.TabControl1.TabPages.Add(Me.tabGRID)
        Else
            Call Me.pctMon_DoubleClick(sender, e)
        End If
    End Sub
    Private Sub btnSair_Click(sender As Object, e As System.EventArgs) Handles btnSair.Click
        Me.Close()
        Me.Dispose()
    End Sub
#End Region

End Class
