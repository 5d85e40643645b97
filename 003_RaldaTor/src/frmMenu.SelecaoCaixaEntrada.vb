Partial Public Class frmMenu

    ' The menu's start, its choice of inbox and the items that open the document screens.

    Private Sub frmMenu_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        My.Settings.UltimaCaixaEntradaSelecionada = cmbCaixaEntrada.Text
        If (cmbGrupoEconomico.Text <> "<filtrar>") Then
            My.Settings.UltimoGrupoEconomicoSelecionado = cmbGrupoEconomico.Text
        End If
        My.Settings.Save()
        ' the sign-in form stays open, hidden, behind the menu: closing the menu ends the program
        End
    End Sub

    Private Sub frmMenu_GotFocus(sender As Object, e As EventArgs) Handles Me.GotFocus
        Cursor = Cursors.Default
    End Sub

    Private Sub frmMenu_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TimerVerificaBaseParada.Enabled = False
        TimerVerificaBaseParada.Stop()
        tmrPiscarBotao.Enabled = False
        tmrPiscarBotao.Stop()
        tmrPiscarBotao.Interval = 1000

        pnlAlertaHomologacao.Visible = False
        pnlAlertaCertificados.Visible = False
        pnlConsultaCaixaEntrada.Visible = False
        lblAmbienteLogado.Text = "PRODUÇÃO"
        If LogadoAmbienteHomologacao = "S" Then
            lblAmbienteLogado.Text = "HOMOLOGAÇÃO"
            pnlAlertaHomologacao.Visible = True
        End If

        lblCentralizador.Text = ""
        lblMensagemCaixaBloqueada.Visible = False
        lblStatusUsuario.Text = "Usuário: " & My.Settings.UsuarioLogin & " - " & My.Settings.UsuarioNome
        lblWorkstation.Text = "Estação: " & System.Net.Dns.GetHostName.Split("."c)(0).Trim
        lblVersao.Text = "Versão: " & TORROREXFuncoes.Diversos.VersaoExecutavel() & "-" & TORROREXFuncoes.Diversos.VersaoBuildExecutavel()
        lblDataHoraUltimoPacoteSetupAtualizacao.Text = "Ultimo Setup: " & Funcoes.DataHoraUltimoPacoteSetupAtualizacao()
        lblServidorValidacao.Text = "Autenticação: (DEFAULT)"
        If My.Settings.ConnectionStringDB2.ToUpper().IndexOf("PRETO") >= 0 Then
            lblServidorValidacao.Text = "Autenticação: (CONTINGÊNCIA)"
        End If

        btnCentralizador.Enabled = (UCase(My.Settings.UsuarioLogin.Trim()) = "ADMSUP" Or Val(My.Settings.AdminUser) <> 0)
        btnHelpCaixasEntrada.Visible = Funcoes.UsuarioInternoAutorizado(My.Settings.UsuarioLogin, My.Settings.AdminUser)

        AjustaSelecaoCentralizador()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub frmMenu_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        Const sMargem As Integer = 20
        Const ALTURA_RODAPE As Integer = 42
        pctPoweredIT.Left = Me.Width - (pctPoweredIT.Width + sMargem)
        pctPoweredIT.Top = Me.Height - (pctPoweredIT.Height + BarraStatus.Height + ALTURA_RODAPE)
    End Sub

    ''' <summary>
    ''' Shows the centralizer of the user and fills the groups and inboxes that the user may see,
    ''' then takes back the last inbox chosen. A database that cannot be reached is told and leaves
    ''' the lists empty.
    ''' </summary>
    Private Sub AjustaSelecaoCentralizador()
        lblCentralizador.Text = My.Settings.IDCentralizador & " - " & My.Settings.NomeCentralizador
        Try
            Dim CaixaEntradaObj As New TORROREXFuncoes.CaixaEntrada(My.Settings.ConnectionStringDB2, My.Settings.ConnectionStringDB)
            CaixaEntradaObj.DB.ConnectionString = My.Settings.ConnectionStringDB
            If Val(My.Settings.AdminUser) = 0 Then
                CaixaEntradaObj.PopulaComboGrupoEconomicos(cmbGrupoEconomico, My.Settings.UsuarioLogin, False, My.Settings.AdminUser, My.Settings.CaixasEntradasRestritas)
            Else
                CaixaEntradaObj.PopulaComboGrupoEconomicos2(cmbGrupoEconomico, My.Settings.UsuarioLogin, False, My.Settings.AdminUser, My.Settings.CaixasEntradasRestritas)
            End If
            ' selecting the group fills the inboxes (cmbGrupoEconomico_SelectedIndexChanged)
            If cmbGrupoEconomico.Items.Count > 0 Then cmbGrupoEconomico.SelectedIndex = 0
            If My.Settings.UltimoGrupoEconomicoSelecionado.Trim.Length <> 0 Then
                cmbGrupoEconomico.SelectedIndex = cmbGrupoEconomico.FindString(My.Settings.UltimoGrupoEconomicoSelecionado.Trim)
            End If
            If My.Settings.UltimaCaixaEntradaSelecionada.Trim.Length <> 0 Then
                cmbCaixaEntrada.SelectedIndex = cmbCaixaEntrada.FindString(My.Settings.UltimaCaixaEntradaSelecionada.Trim)
            End If
        Catch ex As Exception
            MsgBox("Mensagem do Sistema: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        End Try

        Me.Text = "(TORROREXMonitor) - Menu Principal"
        If My.Settings.EstaServidorHistorico = "S" Then
            Me.Text = Me.Text & "    (BASE HISTÓRICA: " & My.Settings.ExercicioEscolhido & ")"
        End If

        ' From here on the centralizer's base is asked every 9 s whether it was stopped for maintenance.
        Me.TimerVerificaBaseParada.Interval = 9000
        Me.TimerVerificaBaseParada.Enabled = True
        Me.TimerVerificaBaseParada.Start()
    End Sub

    ''' <summary>
    ''' Loads the settings of the chosen inbox. Everything is cleared first, so a failed or blocked
    ''' load never leaves the previous inbox's values behind.
    ''' </summary>
    Private Sub cmbCaixaEntrada_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCaixaEntrada.SelectedIndexChanged
        LimpaParametrosCaixaEntrada()
        If cmbCaixaEntrada.Text.Trim.Length = 0 Then Exit Sub
        If cmbCaixaEntrada.Text.Trim = "<todas as caixas de entrada que tenho permissão>" Then
            CaixaEntradaBloqueada = False
            Exit Sub
        End If

        ' "NOME-IDENTIFICACAO": the inbox is the text after the last hyphen
        Dim Partes() As String = cmbCaixaEntrada.Text.Trim.Split("-"c)
        CaixaEntradaSelecionada = Partes(Partes.Length - 1).Trim
        NomeCaixaEntradaSelecionada = cmbCaixaEntrada.Text.Trim
        Try
            If Funcoes.VerificaBloqueioPermissoes(My.Settings.ConnectionStringDB2, My.Settings.IDCentralizador, CaixaEntradaSelecionada, True, BAK, PRD, INTE, GCD, SPK, OrigemCliente, TSPED, WSProducaoPRD, INTENativ, NFCSAT, INV, TipoClienteGestaoEmalote, DataInicioEnvioXML, DataInicioEnvioECF, DataInicioEnvioNFCSAT, My.Settings.EstaServidorHistorico, "") = False Then
                lblMensagemCaixaBloqueada.Visible = True
                CaixaEntradaSelecionada = ""
                Exit Sub
            End If
            CaixaEntradaBloqueada = False

            Dim CaixaEntradaObj As New TORROREXFuncoes.CaixaEntrada(My.Settings.ConnectionStringDB2, My.Settings.ConnectionStringDB)
            CaixaEntradaObj.DB.ConnectionString = My.Settings.ConnectionStringDB
            CaixaEntradaObj.Identificacao = CaixaEntradaSelecionada
            If CaixaEntradaObj.SelectRegistro Then
                CodContribuicao = CaixaEntradaObj.CodContribuicao
                InscricaoMunicipal = CaixaEntradaObj.InscricaoMunicipal.Trim
                CodigoCidadeCaixaEntrada = CaixaEntradaObj.CodigoCidadeCaixaEntrada.Trim
            End If
            ConnectionStringSPED = Funcoes.DescobreConexaoSPEDCaixaEntrada(My.Settings.ConnectionStringDB2, My.Settings.UsuarioLogin, IPServidorSPED, NomeDatabaseSPED, CaixaEntradaSelecionada, My.Settings.IDCentralizador, (TSPED = "N" And PRD = "N"), My.Settings.IPServerHist, My.Settings.ExercicioEscolhido)
        Catch ex As Exception
            MsgBox("Mensagem do Sistema: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            CaixaEntradaSelecionada = ""
        End Try
    End Sub

    ''' <summary>
    ''' Sets the inbox state back to "blocked, nothing selected". Every change of group or inbox
    ''' calls this first, so the menu items stay refused until an inbox passes the checks again.
    ''' </summary>
    Private Sub LimpaParametrosCaixaEntrada()
        CaixaEntradaBloqueada = True
        lblMensagemCaixaBloqueada.Visible = False
        ConnectionStringSPED = ""
        IPServidorSPED = ""
        NomeDatabaseSPED = ""
        BAK = "" : PRD = "" : INTE = "" : GCD = "" : SPK = "" : OrigemCliente = "" : TSPED = ""
        WSProducaoPRD = "" : INTENativ = "" : NFCSAT = "" : INV = "" : TipoClienteGestaoEmalote = ""
        DataInicioEnvioXML = "" : DataInicioEnvioECF = "" : DataInicioEnvioNFCSAT = ""
        CodContribuicao = "" : InscricaoMunicipal = "" : CodigoCidadeCaixaEntrada = ""
        CaixaEntradaSelecionada = ""
        NomeCaixaEntradaSelecionada = ""
    End Sub

    ''' <summary>
    ''' The checks every document screen of the menu runs: the user may open the item, one inbox is
    ''' chosen and it is not blocked.
    ''' </summary>
    Private Function CaixaEntradaPronta(ByVal sender As Object) As Boolean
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
        If cmbCaixaEntrada.SelectedIndex = -1 Or cmbCaixaEntrada.Text = "<todas as caixas de entrada que tenho permissão>" Then
            MsgBox("Selecione Uma Caixa de Entrada Específica na Barra de Ferramentas", MsgBoxStyle.Information, "MENSAGEM")
            Return False
        End If
        If CaixaEntradaSelecionada.Trim.Length = 0 Then
            MsgBox("Selecione Uma Caixa de Entrada", MsgBoxStyle.Information, "MENSAGEM")
            Return False
        End If
        Return Not CaixaEntradaBloqueada
    End Function

    Private Sub mnuSair_Click(sender As Object, e As EventArgs) Handles mnuSair.Click
        Me.Close()
    End Sub

    Private Sub btnFecharConsultaCaixaEntrada_Click(sender As Object, e As EventArgs) Handles btnFecharConsultaCaixaEntrada.Click
        pnlConsultaCaixaEntrada.Visible = False
    End Sub

    Private Sub btnHelpCaixasEntrada_Click(sender As Object, e As EventArgs) Handles btnHelpCaixasEntrada.Click
        pnlConsultaCaixaEntrada.Left = Me.Width - (pnlConsultaCaixaEntrada.Width + 20)
        pnlConsultaCaixaEntrada.Visible = True
        DataGridView1.Columns.Clear()
        txtCaixaEntrada.Text = ""
    End Sub

    Private Sub btnFecharAlertaCertificados_Click(sender As Object, e As EventArgs) Handles btnFecharAlertaCertificados.Click
        pnlAlertaCertificados.Visible = False
    End Sub

    Private Sub btnNotificacoes_Click(sender As Object, e As EventArgs) Handles btnNotificacoes.Click
        tmrPiscarBotao.Stop()
        btnNotificacoes.BackColor = Color.WhiteSmoke
        Dim frmNotificacoes As New TORROREXFuncoes.frmTORROREXNotificacoes
        frmNotificacoes.MySettingsConnectionStringDB2 = My.Settings.ConnectionStringDB2
        frmNotificacoes.MySettingsUsuarioLogin = My.Settings.UsuarioLogin
        frmNotificacoes.Origem = "MENU"
        frmNotificacoes.ShowDialog()
    End Sub

    Private Sub tmrPiscarBotao_Tick(sender As Object, e As EventArgs) Handles tmrPiscarBotao.Tick
        If btnNotificacoes.BackColor = Color.Red Then
            btnNotificacoes.BackColor = Color.WhiteSmoke
        Else
            btnNotificacoes.BackColor = Color.Red
        End If
    End Sub

End Class
