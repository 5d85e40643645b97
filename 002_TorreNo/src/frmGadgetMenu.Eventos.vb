''' <summary>
''' Menu items that the designer declares but no method handled: Sair closes the menu (its
''' FormClosed ends the program) and Participante opens the participants' register of the selected
''' inbox, with the same gates as the other inbox screens. A click on the centralizer's label
''' opens the centralizer choice, as its button does, for whom the button is enabled.
''' </summary>
Partial Public Class frmGadgetMenu

    Private Sub mnuSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSair.Click
        Me.Close()
    End Sub

    Private Sub mnuParticipante_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuParticipante.Click
        Try
            Dim oSeg As New TORROREXFuncoes.Seguranca(My.Settings.UsuarioLogin)
            If Not oSeg.TelaAutorizada(Diversos.ConnectionStringDB2, sender, Diversos.PerfilUsuario) Then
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

        Dim frm As New TORROREXFuncoes.frmTORROREXParticipante
        frm.Text = "(SPED) - Cadastro de Participantes -    (" & cmbCaixaEntrada.Text.Trim & ")"
        frm.MySettingsConnectionStringMYGASGER = Diversos.ConnectionStringDB2
        frm.MySettingsConnectionStringCENTRALIZADOR = Diversos.ConnectionStringDB
        frm.MySettingsIDCentralizador = Diversos.IDCentralizador
        frm.MySettingsUsuarioLogin = My.Settings.UsuarioLogin
        frm.MySettingsPathNFeXML = My.Settings.PathNFeXML
        frm.EstaServidorHistorico = My.Settings.EstaServidorHistorico
        frm.CaixaEntrada = CaixaEntradaSelecionada
        frm.GCD = GCD
        frm.ConnectionStringSPED = ConnectionStringSPED
        frm.TSPED = TSPED
        frm.ShowDialog()
    End Sub

    Private Sub lblCentralizador_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblCentralizador.Click
        If btnCentralizador.Enabled Then btnCentralizador_Click(btnCentralizador, e)
    End Sub

End Class
