Partial Public Class frmMenu

    ' The menu items of frmMenu.9.vb whose screens are still left out (frm02, frm08,
    ' frmTORROREXMaloteDashboad).

    Private Sub mnu02_Click(sender As Object, e As EventArgs) Handles mnu02.Click
        If Not MenuAutorizado(sender) Then Exit Sub
        Dim frm02Obj As New frm02
        frm02Obj.TipoUsuario = My.Settings.PerfilUsuario
        frm02Obj.ShowDialog()
    End Sub

    Private Sub mnu08_Click(sender As Object, e As EventArgs) Handles mnu08.Click
        If Not CaixaEntradaPronta(sender) Then Exit Sub
        Dim frm08Obj As New frm08
        frm08Obj.Text = frm08Obj.Text & "   (" & cmbCaixaEntrada.Text.Trim & ")"
        frm08Obj.Identificacao = CaixaEntradaSelecionada
        frm08Obj.ConnectionStringSPED = ConnectionStringSPED
        frm08Obj.NomeDatabaseSPED = NomeDatabaseSPED
        frm08Obj.BAK = BAK : frm08Obj.PRD = PRD : frm08Obj.INTE = INTE : frm08Obj.TSPED = TSPED
        frm08Obj.OrigemCliente = OrigemCliente
        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()
        frm08Obj.ShowDialog()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnDashboardMalote_Click(sender As Object, e As EventArgs) Handles btnDashboardMalote.Click
        If Not MenuAutorizado(sender) Then Exit Sub
        Dim frmPainel As New frmTORROREXMaloteDashboad
        If My.Settings.AdminUser <> "S" Then frmPainel.FiltroCentralizador = My.Settings.IDCentralizador & " - " & My.Settings.NomeCentralizador
        frmPainel.MySettingsConnectionStringDB2 = My.Settings.ConnectionStringDB2
        frmPainel.MySettingsPerfilUsuario = My.Settings.PerfilUsuario
        frmPainel.MySettingsAdminUser = My.Settings.AdminUser
        frmPainel.MySettingsUsuarioLogin = My.Settings.UsuarioLogin
        frmPainel.MySettingsCaixasEntradasRestritas = My.Settings.CaixasEntradasRestritas
        frmPainel.MySettingsEstaServidorHistorico = My.Settings.EstaServidorHistorico
        frmPainel.MySettingsPermGestaoProcesso = My.Settings.PermGestaoProcesso
        frmPainel.SPK = SPK
        frmPainel.DataInicioEnvioXML = DataInicioEnvioXML
        frmPainel.TipoClienteGestaoEmalote = TipoClienteGestaoEmalote
        frmPainel.TSPED = TSPED
        frmPainel.ShowDialog()
    End Sub

End Class
