Partial Public Class frmMenu

    ' The menu items that open the SPED automation, malote, LMC, accounting parameters and user
    ' screens for the chosen inbox.

    Private Sub mnuSecurityManager_Click(sender As Object, e As EventArgs) Handles mnuSecurityManager.Click
        If Not MenuAutorizado(sender) Then Exit Sub
        Dim frmUsuarios As New frmUsuariosAdmin
        frmUsuarios.ShowDialog()
    End Sub

    Private Sub mnuSecurityManagerTemplate_Click(sender As Object, e As EventArgs) Handles mnuSecurityManagerTemplate.Click
        If Not MenuAutorizado(sender) Then Exit Sub
        Dim frmTemplate As New frmTORROREXTemplateUsuariosAdmin
        frmTemplate.OperandoUsuarioTemplate = True
        frmTemplate.ShowDialog()
    End Sub

#Region "Malote"

    Private Sub btnCadastroMalote_Click(sender As Object, e As EventArgs) Handles btnCadastroMalote.Click
        If Not CaixaEntradaPronta(sender) Then Exit Sub
        If TipoClienteGestaoEmalote.Trim.Length = 0 Then
            MsgBox("Perfil de Processo Operacional e-Malote Não Configurado para a Caixa de Entrada no Contrato!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If
        Dim frmMalote As New frmTORROREXMalote
        frmMalote.Text = frmMalote.Text & "   (" & cmbCaixaEntrada.Text.Trim & ")"
        frmMalote.Centralizador = My.Settings.IDCentralizador
        frmMalote.CaixaEntrada = CaixaEntradaSelecionada
        frmMalote.NomeCaixaEntrada = NomeCaixaEntradaSelecionada
        frmMalote.MySettingsConnectionStringDB2 = My.Settings.ConnectionStringDB2
        frmMalote.MySettingsConnectionStringDB = My.Settings.ConnectionStringDB
        frmMalote.MySettingsUsuarioLogin = My.Settings.UsuarioLogin
        frmMalote.MySettingsEstaServidorHistorico = My.Settings.EstaServidorHistorico
        frmMalote.TipoClienteGestaoEmalote = TipoClienteGestaoEmalote
        frmMalote.PerfilUsuario = My.Settings.PerfilUsuario
        frmMalote.TSPED = TSPED
        frmMalote.ShowDialog()
    End Sub

    Private Sub btnDashbordEntregas_Click(sender As Object, e As EventArgs) Handles btnDashbordEntregas.Click
        If Not MenuAutorizado(sender) Then Exit Sub
        Dim frmPainel As New frmTORROREXMaloteEntregasDashboad
        If My.Settings.AdminUser <> "S" Then frmPainel.FiltroCentralizador = My.Settings.IDCentralizador & " - " & My.Settings.NomeCentralizador
        frmPainel.MySettingsPerfilUsuario = My.Settings.PerfilUsuario
        frmPainel.MySettingsAdminUser = My.Settings.AdminUser
        frmPainel.MySettingsUsuarioLogin = My.Settings.UsuarioLogin
        frmPainel.MySettingsCaixasEntradasRestritas = My.Settings.CaixasEntradasRestritas
        frmPainel.MySettingsEstaServidorHistorico = My.Settings.EstaServidorHistorico
        frmPainel.MySettingsPermGestaoCompetencia = My.Settings.PermGestaoProcesso
        frmPainel.TipoClienteGestaoEmalote = TipoClienteGestaoEmalote
        frmPainel.TSPED = TSPED
        frmPainel.ShowDialog()
    End Sub

    Private Sub btnFecharMaloteEntregas_Click(sender As Object, e As EventArgs) Handles btnFecharMaloteEntregas.Click
        If Not CaixaEntradaPronta(sender) Then Exit Sub
        Dim frmEntregas As New frmTORROREXMaloteEntregas
        frmEntregas.Text = frmEntregas.Text & "   (" & cmbCaixaEntrada.Text.Trim & ")"
        frmEntregas.Centralizador = My.Settings.IDCentralizador
        frmEntregas.CaixaEntrada = CaixaEntradaSelecionada
        frmEntregas.NomeCaixaEntrada = NomeCaixaEntradaSelecionada
        frmEntregas.MySettingsConnectionStringDB2 = My.Settings.ConnectionStringDB2
        frmEntregas.MySettingsConnectionStringDB = My.Settings.ConnectionStringDB
        frmEntregas.MySettingsUsuarioLogin = My.Settings.UsuarioLogin
        frmEntregas.MySettingsAdminUser = My.Settings.AdminUser
        frmEntregas.MySettingsCaixasEntradasRestritas = My.Settings.CaixasEntradasRestritas
        frmEntregas.MySettingsEstaServidorHistorico = My.Settings.EstaServidorHistorico
        frmEntregas.MySettingsPerfilUsuario = My.Settings.PerfilUsuario
        frmEntregas.MySettingsPermGestaoCompetencia = My.Settings.PermGestaoProcesso
        frmEntregas.MySettingsNomeCentralizador = My.Settings.NomeCentralizador
        frmEntregas.TipoClienteGestaoEmalote = TipoClienteGestaoEmalote
        frmEntregas.TSPED = TSPED
        frmEntregas.ShowDialog()
    End Sub

#End Region

#Region "LMC"

    Private Sub mnuBombas_2_Click(sender As Object, e As EventArgs) Handles mnuBombas_2.Click
        If Not CaixaEntradaPronta(sender) Then Exit Sub
        Dim frmBombas As New frmRFDMonitorLMCCadastroBombas_2
        frmBombas.Text = frmBombas.Text & "   (" & cmbCaixaEntrada.Text.Trim & ")"
        frmBombas.CaixaEntrada = CaixaEntradaSelecionada
        frmBombas.ShowDialog()
    End Sub

    Private Sub mnuBicos_2_Click(sender As Object, e As EventArgs) Handles mnuBicos_2.Click
        If Not CaixaEntradaPronta(sender) Then Exit Sub
        Dim frmBicos As New frmRFDMonitorLMCCadastroBicos_2
        frmBicos.Text = frmBicos.Text & "   (" & cmbCaixaEntrada.Text.Trim & ")"
        frmBicos.CaixaEntrada = CaixaEntradaSelecionada
        frmBicos.ConnectionStringSPED = ConnectionStringSPED
        frmBicos.PRD = PRD : frmBicos.INTE = INTE : frmBicos.TSPED = TSPED
        frmBicos.ShowDialog()
    End Sub

#End Region

#Region "Parâmetros Contábeis"

    Private Sub btnParametroContabilE111_Click(sender As Object, e As EventArgs) Handles btnParametroContabilE111.Click, mnuParametrosContabeisE111.Click
        If Not CaixaEntradaPronta(sender) Then Exit Sub
        Dim frmE111 As New frmClassificacaoContabilE111
        frmE111.CaixaEntrada = CaixaEntradaSelecionada
        frmE111.ConnectionStringSPED = ConnectionStringSPED
        frmE111.ConnectionStringDB = My.Settings.ConnectionStringDB
        frmE111.MySettingsConnectionStringMYGASGER = My.Settings.ConnectionStringDB2
        frmE111.MySettingsConnectionStringCENTRALIZADOR = My.Settings.ConnectionStringDB
        frmE111.ShowDialog()
    End Sub

    Private Sub btnParametroContabilC197_Click(sender As Object, e As EventArgs) Handles btnParametroContabilC197.Click
        If Not CaixaEntradaPronta(sender) Then Exit Sub
        Dim frmC197 As New frmClassificacaoContabilC197
        frmC197.CaixaEntrada = CaixaEntradaSelecionada
        frmC197.ConnectionStringSPED = ConnectionStringSPED
        frmC197.ConnectionStringDB = My.Settings.ConnectionStringDB
        frmC197.MySettingsConnectionStringMYGASGER = My.Settings.ConnectionStringDB2
        frmC197.MySettingsConnectionStringCENTRALIZADOR = My.Settings.ConnectionStringDB
        frmC197.ShowDialog()
    End Sub

    Private Sub btnParametroContabilICMSST_Click(sender As Object, e As EventArgs) Handles btnParametroContabilICMSST.Click
        If Not CaixaEntradaPronta(sender) Then Exit Sub
        Dim frmST As New frmClassificacaoContabilICMSST
        frmST.CaixaEntrada = CaixaEntradaSelecionada
        frmST.MySettingsConnectionStringMYGASGER = My.Settings.ConnectionStringDB2
        frmST.MySettingsConnectionStringCENTRALIZADOR = My.Settings.ConnectionStringDB
        frmST.ShowDialog()
    End Sub

#End Region

    Private Sub btnRessarcimento_Click(sender As Object, e As EventArgs) Handles btnRessarcimento.Click
        If Not CaixaEntradaPronta(sender) Then Exit Sub
        Dim frmRessarcimento As New RaldaTorDetalharRessarcimento
        frmRessarcimento.Text = frmRessarcimento.Text & "   (" & cmbCaixaEntrada.Text.Trim & ")"
        frmRessarcimento.Identificacao = CaixaEntradaSelecionada
        frmRessarcimento.NomeCaixaEntrada = NomeCaixaEntradaSelecionada
        frmRessarcimento.ShowDialog()
    End Sub

    ''' <summary>
    ''' The permission check alone, for the screens that do not work on one inbox.
    ''' </summary>
    Private Function MenuAutorizado(ByVal sender As Object) As Boolean
        Try
            Dim Seguranca As New TORROREXFuncoes.Seguranca(My.Settings.UsuarioLogin)
            If Not Seguranca.TelaAutorizada(My.Settings.ConnectionStringDB2, sender, My.Settings.PerfilUsuario) Then
                MsgBox("Usuário Sem Permissão de Acesso!", MsgBoxStyle.Exclamation, "MENSAGEM")
                Return False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Return False
        End Try
        Return True
    End Function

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
