Partial Public Class frmMenu

    ' Menu items that had no handler, joined to the screens that do their job: the CFOP parameters
    ' (C011) are the accounting accounts of the CFOPs, and closing the required-documents process
    ' (C911) is the documents screen that the required-documents dashboard (C910) opens for one
    ' month, opened here for the chosen inbox as C921 opens the deliveries.

    Private Sub btnParametrosCFOP_Click(sender As Object, e As EventArgs) Handles btnParametrosCFOP.Click
        If Not CaixaEntradaPronta(sender) Then Exit Sub
        Dim frmCFOP As New TORROREXFuncoes.frmTORROREXMonitorCFOP
        frmCFOP.Text = frmCFOP.Text & "   (" & cmbCaixaEntrada.Text.Trim & ")"
        frmCFOP.IDCentralizador = My.Settings.IDCentralizador
        frmCFOP.CaixaEntrada = CaixaEntradaSelecionada
        frmCFOP.MySettingsConnectionStringMYGASGER = My.Settings.ConnectionStringDB2
        frmCFOP.MySettingsConnectionStringCENTRALIZADOR = My.Settings.ConnectionStringDB
        frmCFOP.UsuarioLogin = My.Settings.UsuarioLogin
        frmCFOP.OrigemTela = "C011"
        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()
        frmCFOP.ShowDialog()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnFecharMalote_Click(sender As Object, e As EventArgs) Handles btnFecharMalote.Click
        If Not CaixaEntradaPronta(sender) Then Exit Sub
        Dim frmDocumentos As New frmTORROREXMaloteDocumentos
        frmDocumentos.Text = frmDocumentos.Text & "   (" & cmbCaixaEntrada.Text.Trim & ")"
        frmDocumentos.Centralizador = My.Settings.IDCentralizador
        frmDocumentos.CaixaEntrada = CaixaEntradaSelecionada
        frmDocumentos.NomeCaixaEntrada = NomeCaixaEntradaSelecionada
        frmDocumentos.MySettingsConnectionStringDB2 = My.Settings.ConnectionStringDB2
        frmDocumentos.MySettingsConnectionStringDB = My.Settings.ConnectionStringDB
        frmDocumentos.MySettingsUsuarioLogin = My.Settings.UsuarioLogin
        frmDocumentos.MySettingsAdminUser = My.Settings.AdminUser
        frmDocumentos.MySettingsCaixasEntradasRestritas = My.Settings.CaixasEntradasRestritas
        frmDocumentos.MySettingsEstaServidorHistorico = My.Settings.EstaServidorHistorico
        frmDocumentos.MySettingsPerfilUsuario = My.Settings.PerfilUsuario
        frmDocumentos.MySettingsNomeCentralizador = My.Settings.NomeCentralizador
        frmDocumentos.MySettingsPermGestaoProcesso = My.Settings.PermGestaoProcesso
        frmDocumentos.MySettingsPermGestaoCompetencia = My.Settings.PermGestaoProcesso
        frmDocumentos.DataInicioEnvioXML = DataInicioEnvioXML
        frmDocumentos.SPK = SPK
        frmDocumentos.TipoClienteGestaoEmalote = TipoClienteGestaoEmalote
        frmDocumentos.TSPED = TSPED
        frmDocumentos.ShowDialog()
    End Sub

End Class
