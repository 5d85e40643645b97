Partial Public Class frmMenu

    ' Menu items whose screens were written from their data classes (ManutencaoCodAjuste, LMC).

    ''' <summary>
    ''' Both code items open the same screen; the item clicked gives the register whose codes it
    ''' keeps (C197, or E111 for E111/E220). The codes are kept per state, not per inbox.
    ''' </summary>
    Private Sub mnuCodAjuste_Click(sender As Object, e As EventArgs) Handles mnuCodAjusteC197.Click, mnuCodAjuste.Click
        Try
            Dim objSeguranca As New TORROREXFuncoes.Seguranca(My.Settings.UsuarioLogin)
            If Not objSeguranca.TelaAutorizada(My.Settings.ConnectionStringDB2, sender, My.Settings.PerfilUsuario) Then
                MsgBox("Usuário Sem Permissão de Acesso!", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End Try
        Dim frmCodAjuste As New frmManutencaoCodAjuste
        frmCodAjuste.Registro = If(sender Is mnuCodAjusteC197, "C197", "E111")
        frmCodAjuste.Text = Mid(CType(sender, ToolStripMenuItem).Text, 10)
        frmCodAjuste.MySettingsConnectionStringCENTRALIZADOR = My.Settings.ConnectionStringDB
        frmCodAjuste.MySettingsEstaServidorHistorico = My.Settings.EstaServidorHistorico
        frmCodAjuste.ShowDialog()
    End Sub

    Private Sub mnu1320_2_Click(sender As Object, e As EventArgs) Handles mnu1320_2.Click
        If Not CaixaEntradaPronta(sender) Then Exit Sub
        Dim frm1320 As New frmTORROREXMonitorLMC1320
        frm1320.Text = frm1320.Text & "   (" & cmbCaixaEntrada.Text.Trim & ")"
        frm1320.CaixaEntrada = CaixaEntradaSelecionada
        frm1320.MySettingsEstaServidorHistorico = My.Settings.EstaServidorHistorico
        frm1320.ShowDialog()
    End Sub

    Private Sub mnu1310_2_Click(sender As Object, e As EventArgs) Handles mnu1310_2.Click
        If Not CaixaEntradaPronta(sender) Then Exit Sub
        Dim frm1310 As New frmTORROREXMonitorLMC1310
        frm1310.Text = frm1310.Text & "   (" & cmbCaixaEntrada.Text.Trim & ")"
        frm1310.CaixaEntrada = CaixaEntradaSelecionada
        frm1310.MySettingsEstaServidorHistorico = My.Settings.EstaServidorHistorico
        frm1310.ShowDialog()
    End Sub

End Class
