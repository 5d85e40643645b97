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

End Class
