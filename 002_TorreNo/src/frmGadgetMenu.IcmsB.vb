Partial Public Class frmGadgetMenu

    ''' <summary>
    ''' Opens the CPRB screen (registers P100 and P200) for the inbox chosen in the tool bar, with
    ''' the same permission and inbox checks as the other Federal screens.
    ''' </summary>
    Private Sub mnuP100_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuP100.Click
        Try
            Dim objSeguranca As New TORROREXFuncoes.Seguranca(My.Settings.UsuarioLogin)
            If objSeguranca.TelaAutorizada(ConnectionStringDB2, sender, PerfilUsuario) = False Then
                MsgBox("Usuário Sem Permissão de Acesso!", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End Try

        If cmbCaixaEntrada.SelectedIndex = -1 Or cmbCaixaEntrada.Text = "<todas as caixas de entrada que tenho permissão>" Then
            MsgBox("Selecione Uma Caixa de Entrada Específica na Barra de Ferramentas", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If
        If CaixaEntradaSelecionada.Trim.Length = 0 Then
            MsgBox("Selecione Uma Caixa de Entrada", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If
        If CaixaEntradaBloqueada = True Then Exit Sub

        Dim Tela As New RFDP100Nova
        Tela.CaixaEntrada = CaixaEntradaSelecionada
        Tela.NomeCaixaEntrada = NomeCaixaEntrada
        Tela.ConnectionStringSPED = ConnectionStringSPED
        Tela.MySettingsConnectionStringMYGASGER = ConnectionStringDB2
        Tela.MySettingsConnectionStringCENTRALIZADOR = ConnectionStringDB
        Tela.MySettingsEstaServidorHistorico = My.Settings.EstaServidorHistorico
        Tela.MySettingsExercicioEscolhido = ExercicioEscolhido
        Tela.MySettingsUsuarioLogin = UsuarioLogin
        Tela.TSPED = TSPED
        Tela.ShowDialog()
    End Sub

End Class
