Partial Public Class frmMenu

    ' Menu items whose handlers were not in the menu's pieces, joined to the screens they name; the
    ' screens are the ones TorreNo's main menu opens for the same items.

    Private Sub mnuParticipante_Click(sender As Object, e As EventArgs) Handles mnuParticipante.Click
        If Not CaixaEntradaPronta(sender) Then Exit Sub
        Dim frm As New TORROREXFuncoes.frmTORROREXParticipante
        frm.Text = "(SPED) - Cadastro de Participantes -    (" & cmbCaixaEntrada.Text.Trim & ")"
        frm.MySettingsConnectionStringMYGASGER = My.Settings.ConnectionStringDB2
        frm.MySettingsConnectionStringCENTRALIZADOR = My.Settings.ConnectionStringDB
        frm.MySettingsIDCentralizador = My.Settings.IDCentralizador
        frm.MySettingsUsuarioLogin = My.Settings.UsuarioLogin
        frm.MySettingsPathNFeXML = My.Settings.PathNFeXML
        frm.EstaServidorHistorico = My.Settings.EstaServidorHistorico
        frm.CaixaEntrada = CaixaEntradaSelecionada
        frm.GCD = GCD
        frm.ConnectionStringSPED = ConnectionStringSPED
        frm.TSPED = TSPED
        frm.ShowDialog()
    End Sub

    Private Sub mnu1600_2_Click(sender As Object, e As EventArgs) Handles mnu1600_2.Click
        If Not CaixaEntradaPronta(sender) Then Exit Sub
        Dim Gestao As New TorreNo.frmR1600
        Gestao.Text = "Totais das Operações com Cartões de Crédito/Débito (R1600) -     (" & cmbCaixaEntrada.Text.Trim & ")"
        Gestao.CaixaEntrada = CaixaEntradaSelecionada
        Gestao.NomeCaixaEntrada = NomeCaixaEntradaSelecionada
        Gestao.ConnectionStringCENTRALIZADOR = My.Settings.ConnectionStringDB
        Gestao.ConnectionStringSPED = My.Settings.ConnectionStringDB
        Gestao.ConnectionStringMYGASGER = My.Settings.ConnectionStringDB2
        Gestao.INTENativ = INTENativ
        Gestao.TSPED = TSPED
        Gestao.MySettingsEstaServidorHistorico = My.Settings.EstaServidorHistorico
        Gestao.MySettingsExercicioEscolhido = My.Settings.ExercicioEscolhido
        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()
        Gestao.ShowDialog()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub mnuR1601_Click(sender As Object, e As EventArgs) Handles mnuR1601.Click
        If Not CaixaEntradaPronta(sender) Then Exit Sub
        Dim Gestao As New TORROREXFuncoes.frmR1601
        Gestao.Text = "Operações com instrumentos de pagamentos eletrônicos (R1601) -     (" & cmbCaixaEntrada.Text.Trim & ")"
        Gestao.CaixaEntrada = CaixaEntradaSelecionada
        Gestao.NomeCaixaEntrada = NomeCaixaEntradaSelecionada
        Gestao.ConnectionStringCENTRALIZADOR = My.Settings.ConnectionStringDB
        Gestao.ConnectionStringSPED = My.Settings.ConnectionStringDB
        Gestao.ConnectionStringMYGASGER = My.Settings.ConnectionStringDB2
        Gestao.INTENativ = INTENativ
        Gestao.TSPED = TSPED
        Gestao.MySettingsEstaServidorHistorico = My.Settings.EstaServidorHistorico
        Gestao.MySettingsExercicioEscolhido = My.Settings.ExercicioEscolhido
        Gestao.MySettingsUsuarioLogin = My.Settings.UsuarioLogin
        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()
        Gestao.ShowDialog()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub mnuConversaoSintegra_Click(sender As Object, e As EventArgs) Handles mnuConversaoSintegra.Click
        If Not CaixaEntradaPronta(sender) Then Exit Sub
        ' The inbox record gives OptanteSimplesNacional to the conversion screen; without it the
        ' screen is not opened.
        Dim objCE As New TORROREXFuncoes.CaixaEntrada(My.Settings.ConnectionStringDB2, My.Settings.ConnectionStringDB)
        objCE.Identificacao = CaixaEntradaSelecionada
        If objCE.SelectRegistro() = False Then Exit Sub
        Dim frm08ConvINTE As New TORROREXFuncoes.frm08ConvINTE
        frm08ConvINTE.Text = frm08ConvINTE.Text & "   (" & cmbCaixaEntrada.Text.Trim & ")"
        frm08ConvINTE.Identificacao = CaixaEntradaSelecionada
        frm08ConvINTE.MySettingsConnectionStringDB2 = My.Settings.ConnectionStringDB2
        frm08ConvINTE.MySettingsConnectionStringDB = My.Settings.ConnectionStringDB
        frm08ConvINTE.MySettingsUsuarioLogin = My.Settings.UsuarioLogin
        frm08ConvINTE.OptanteSimplesNacional = objCE.OptanteSimplesNacional
        frm08ConvINTE.TSPED = TSPED
        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()
        frm08ConvINTE.ShowDialog()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnMovtoSPED_Click(sender As Object, e As EventArgs) Handles btnMovtoSPED.Click
        If Not CaixaEntradaPronta(sender) Then Exit Sub

        ' With the inbox's entry queue in manual validation and outside its execution window, the
        ' movement editor opens for output documents only.
        Dim U_TSPED As New TORROREXFuncoes.TSPED
        Dim ModoValidacao As String = ""
        Dim InicioExecucao As String = ""
        Dim EncerramentoExecucao As String = ""
        U_TSPED.StatusTicketTSPEDFilaNFEntradaHabilitado(My.Settings.ConnectionStringDB2, My.Settings.IDCentralizador, CaixaEntradaSelecionada, ModoValidacao, InicioExecucao, EncerramentoExecucao)
        Dim StatusFilaTSPED As String = U_TSPED.StatusFilaTicketTSPED(My.Settings.ConnectionStringDB2, My.Settings.IDCentralizador, CaixaEntradaSelecionada)
        Dim SomenteSaida As Boolean = False
        If StatusFilaTSPED <> "P" Then
            If Not (InicioExecucao < EncerramentoExecucao) Then
                If ModoValidacao = "P" Then
                    MsgBox("Caixa de Entrada Configurada para Validação de Documentos de Entrada em Modo Manual." & vbCrLf & vbCrLf _
                     & "Funcionalidade Disponível Somente para Notas Extemporânea!", MsgBoxStyle.Exclamation, "MENSAGEM")
                    SomenteSaida = True
                End If
            End If
        End If

        Dim frmEditar As New TORROREXFuncoes.frmEditarMovtoSPED
        frmEditar.CaixaEntrada = CaixaEntradaSelecionada
        frmEditar.ConnectionStringSPED = ConnectionStringSPED
        frmEditar.MySettingsEstaServidorHistorico = My.Settings.EstaServidorHistorico
        frmEditar.MySettingsExercicioEscolhido = My.Settings.ExercicioEscolhido
        frmEditar.MySettingsConnectionStringMYGASGER = My.Settings.ConnectionStringDB2
        frmEditar.MySettingsConnectionStringCENTRALIZADOR = My.Settings.ConnectionStringDB
        frmEditar.MySettingsUsuarioLogin = My.Settings.UsuarioLogin
        frmEditar.Text = frmEditar.Text & "   (" & cmbCaixaEntrada.Text.Trim & ")"
        frmEditar.SomenteSaida = SomenteSaida
        frmEditar.MySettingsTrocarStatusNFE = My.Settings.TrocarStatusNFE
        frmEditar.ShowDialog()
    End Sub

    Private Sub mnuNF1Digitar_Click(sender As Object, e As EventArgs) Handles mnuNF1Digitar.Click
        If Not CaixaEntradaPronta(sender) Then Exit Sub

        ' The inbox record gives the activity, the UF and the energy injunction to the entry screen;
        ' without it the screen is not opened.
        Dim logCxEntrada As New TORROREXFuncoes.CaixaEntrada(My.Settings.ConnectionStringDB2, My.Settings.ConnectionStringDB)
        logCxEntrada.DB.ConnectionString = My.Settings.ConnectionStringDB
        logCxEntrada.Identificacao = CaixaEntradaSelecionada
        If logCxEntrada.SelectRegistro = False Then Exit Sub

        Dim frmNF1Entrada As New TorreNo.frmNF1Entrada
        frmNF1Entrada.Text = "Lançamento NF/Documentos Não Eletronicos-     (" & cmbCaixaEntrada.Text.Trim & ")"
        frmNF1Entrada.Identificacao = CaixaEntradaSelecionada
        frmNF1Entrada.PRD = PRD
        frmNF1Entrada.INTE = INTE
        frmNF1Entrada.TSPED = TSPED
        frmNF1Entrada.INV = INV
        frmNF1Entrada.WSProducaoPRD = WSProducaoPRD
        frmNF1Entrada.ConnectionStringSPED = ConnectionStringSPED
        frmNF1Entrada.MySettingsEstaServidorHistorico = My.Settings.EstaServidorHistorico
        frmNF1Entrada.MySettingsExcluirNF1 = My.Settings.ExcluirNF1
        frmNF1Entrada.MySettingsClassificarSolicitacao = My.Settings.ClassificarSolicitacao
        frmNF1Entrada.MySettingsAtenderSolicitacao = My.Settings.AtenderSolicitacao
        frmNF1Entrada.MySettingsCriarProdutosCAT = My.Settings.CriarProdutosCAT
        frmNF1Entrada.MySettingsConnectionStringDB2 = My.Settings.ConnectionStringDB2
        frmNF1Entrada.MySettingsConnectionStringDB = My.Settings.ConnectionStringDB
        frmNF1Entrada.MySettingsUsuarioLogin = My.Settings.UsuarioLogin
        frmNF1Entrada.MySettingsAdminUser = My.Settings.AdminUser
        frmNF1Entrada.MySettingsDigitarProdutoRelacionado = My.Settings.DigitarProdutoRelacionado
        frmNF1Entrada.MySettingsPermSincronizacaoCad = My.Settings.PermSincronizacaoCad
        frmNF1Entrada.MySettingsIDCentralizador = My.Settings.IDCentralizador
        frmNF1Entrada.MySettingsNomeCentralizador = My.Settings.NomeCentralizador
        frmNF1Entrada.MySettingsPermCadastroProdutos = My.Settings.PermCadastroProdutos
        frmNF1Entrada.MySettingsValidaNCM = My.Settings.ValidaNCM
        frmNF1Entrada.MySettingsPerfilUsuario = My.Settings.PerfilUsuario
        frmNF1Entrada.MySettingsleiauteConsultaCadastro = ""
        frmNF1Entrada.MySettingsPathNFeXML = ""
        frmNF1Entrada.MySettingsPathNFeWSDL = ""
        frmNF1Entrada.CaixaEntradaUF = logCxEntrada.UF
        frmNF1Entrada.TicketCompetenciaFechada = My.Settings.TicketCompetenciaFechada
        frmNF1Entrada.CaixaEntrada = CaixaEntradaSelecionada
        frmNF1Entrada.IndAtiv = logCxEntrada.IndAtiv
        frmNF1Entrada.MySettingsNomeCaixaEntrada = NomeCaixaEntradaSelecionada
        frmNF1Entrada.LiminarEnergia = logCxEntrada.LiminarEnergia

        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()
        frmNF1Entrada.ShowDialog()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnAcompanhamentoTicketTurboSPEDNFEEnt_Click(sender As Object, e As EventArgs) Handles btnAcompanhamentoTicketTurboSPEDNFEEnt.Click
        If Not CaixaEntradaPronta(sender) Then Exit Sub

        Dim logCxEntrada As New TORROREXFuncoes.CaixaEntrada(My.Settings.ConnectionStringDB2, My.Settings.ConnectionStringDB)
        logCxEntrada.DB.ConnectionString = My.Settings.ConnectionStringDB
        logCxEntrada.Identificacao = CaixaEntradaSelecionada
        If logCxEntrada.SelectRegistro = False Then Exit Sub

        If lblCentralizador.Text.Trim.Length = 0 Then
            MsgBox("Selecione um Centralizador", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        If My.Settings.PermCadastroProdutos <> "S" Then
            MsgBox("Seu Usuário Não Possui Permissão Para a Funcionalidade de Manutenção Cadastro de Produtos/Relacionamento" & vbCrLf & vbCrLf & "Funcionalidade Indisponível!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        ' The ticket screen is TorreNo's and reads the signed-in user from TorreNo's Diversos.
        TorreNo.Diversos.ConnectionStringDB2 = My.Settings.ConnectionStringDB2
        TorreNo.Diversos.ConnectionStringDB = My.Settings.ConnectionStringDB
        TorreNo.Diversos.UsuarioLogin = My.Settings.UsuarioLogin
        TorreNo.Diversos.PerfilUsuario = My.Settings.PerfilUsuario
        TorreNo.Diversos.AdminUser = My.Settings.AdminUser

        Dim frmTickets As New TorreNo.frmAppFilasTSped
        If My.Settings.PerfilUsuario = "6" Then frmTickets.FiltroCentralizador = My.Settings.NomeCentralizador.Trim
        frmTickets.ConnectionStringDB2 = My.Settings.ConnectionStringDB2
        frmTickets.UsuarioLogin = My.Settings.UsuarioLogin
        frmTickets.PerfilUsuario = My.Settings.PerfilUsuario
        frmTickets.AdminUser = My.Settings.AdminUser
        frmTickets.MySettingsHabilitarAutoRefreshDashTicketTSPED = My.Settings.HabilitarAutoRefreshDashTicketTSPED
        frmTickets.MySettingsMinutosAutoRefreshDashTicketTSPED = My.Settings.MinutosAutoRefreshDashTicketTSPED
        frmTickets.MySettingsPermCadastroProdutos = My.Settings.PermCadastroProdutos
        frmTickets.MySettingsDigitarProdutoRelacionado = My.Settings.DigitarProdutoRelacionado
        frmTickets.MySettingsPermSincronizacaoCad = My.Settings.PermSincronizacaoCad
        frmTickets.MySettingsUsuarioLogin = My.Settings.UsuarioLogin
        frmTickets.MySettingsValidaNCM = My.Settings.ValidaNCM
        frmTickets.MySettingsEstaServidorHistorico = My.Settings.EstaServidorHistorico
        frmTickets.MySettingsIPServerHist = My.Settings.IPServerHist
        frmTickets.MySettingsExercicioEscolhido = My.Settings.ExercicioEscolhido
        frmTickets.MySettingsClassificarSolicitacao = My.Settings.ClassificarSolicitacao
        frmTickets.MySettingsAtenderSolicitacao = My.Settings.AtenderSolicitacao
        frmTickets.MySettingsCriarProdutosCAT = My.Settings.CriarProdutosCAT
        frmTickets.AssumirCNPJPLU = CStr(logCxEntrada.AssumirCNPJPLU)
        frmTickets.ShowDialog()

        ' The auto-refresh choices made inside the ticket screen are kept for the next time.
        My.Settings.HabilitarAutoRefreshDashTicketTSPED = frmTickets.MySettingsHabilitarAutoRefreshDashTicketTSPED
        My.Settings.MinutosAutoRefreshDashTicketTSPED = frmTickets.MySettingsMinutosAutoRefreshDashTicketTSPED
        My.Settings.Save()
    End Sub

End Class
