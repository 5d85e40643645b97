Imports TORROREXFuncoes
Imports System.Net

Partial Public Class frmGadgetMenu
    Inherits System.Windows.Forms.Form

#Region " Menu Escrituração Fiscal Digital "

    ''' <summary>
    ''' One handler serves both the C197 and D197 items. The sender's Name alone picks the block, so
    ''' renaming either menu item silently sends it down the D branch. Reading sender.name on an
    ''' Object needs late binding.
    ''' </summary>
    Private Sub mnuLanctoC197_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLanctoC197.Click, mnuLanctoD197.Click
        Dim Tela As frmGerarC197
        Try
            Dim Seg As New Seguranca(My.Settings.UsuarioLogin)
            ' Permission is checked against the clicked item itself, so each menu entry needs its
            ' own authorization. Any exception during the check shows its message and denies
            ' access.
            If Seg.TelaAutorizada(ConnectionStringDB2, sender, PerfilUsuario) = False Then
                MsgBox("Usuário Sem Permissão de Acesso!", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End Try

        ' The text test must match the combo's "all inboxes" entry character for character.
        ' Because Or is used instead of OrElse, both sides are always evaluated. On the next
        ' branch, CaixaEntradaSelecionada must not be Nothing, because Trim is called on it.
        If Me.cmbCaixaEntrada.SelectedIndex = -1 Or Me.cmbCaixaEntrada.Text = "<todas as caixas de entrada que tenho permissão>" Then
            MsgBox("Selecione Uma Caixa de Entrada Específica na Barra de Ferramentas", MsgBoxStyle.Information, "MENSAGEM")
        ElseIf Me.CaixaEntradaSelecionada.Trim.Length = 0 Then
            MsgBox("Selecione Uma Caixa de Entrada", MsgBoxStyle.Information, "MENSAGEM")
        Else
            ' A blocked inbox makes every screen in this menu return without any message to the
            ' user.
            If Me.CaixaEntradaBloqueada = True Then Exit Sub
            Tela = New frmGerarC197
            If sender.name = "mnuLanctoC197" Then
                Tela.Text = "Lanctos. de Ajustes em NF/Documento Específicos (C197) -    (" & Me.cmbCaixaEntrada.Text.Trim & ")"
                Tela.Bloco = "C"
            Else
                Tela.Text = "Lanctos. de Ajustes em NF/Documento Específicos (D197) -    (" & Me.cmbCaixaEntrada.Text.Trim & ")"
                Tela.Bloco = "D"
            End If
            Tela.CaixaEntrada = Me.CaixaEntradaSelecionada
            Tela.ConnectionStringSPED = Me.ConnectionStringSPED
            Tela.MySettingsConnectionStringMYGASGER = ConnectionStringDB2
            Tela.MySettingsConnectionStringCENTRALIZADOR = ConnectionStringDB
            Tela.MySettingsEstaServidorHistorico = My.Settings.EstaServidorHistorico
            Tela.MySettingsExercicioEscolhido = ExercicioEscolhido
            Tela.TSPED = Me.TSPED
            Tela.NomeCaixaEntrada = Me.NomeCaixaEntrada
            Tela.MySettingsUsuarioLogin = UsuarioLogin
            ' DoEvents lets the wait cursor paint before the modal dialog starts its own loading.
            ' ShowDialog blocks here until the user closes the screen.
            Me.Cursor = Cursors.WaitCursor : Application.DoEvents()
            Tela.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' This handler always uses block C, because C597 has no D counterpart on this menu.
    ''' </summary>
    Private Sub mnuLanctoC597_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLanctoC597.Click
        Dim Tela As frmGerarC597
        Try
            Dim Seg As New Seguranca(My.Settings.UsuarioLogin)
            If Seg.TelaAutorizada(ConnectionStringDB2, sender, PerfilUsuario) = False Then
                MsgBox("Usuário Sem Permissão de Acesso!", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End Try

        If Me.cmbCaixaEntrada.SelectedIndex = -1 Or Me.cmbCaixaEntrada.Text = "<todas as caixas de entrada que tenho permissão>" Then
            MsgBox("Selecione Uma Caixa de Entrada Específica na Barra de Ferramentas", MsgBoxStyle.Information, "MENSAGEM")
        ElseIf Me.CaixaEntradaSelecionada.Trim.Length = 0 Then
            MsgBox("Selecione Uma Caixa de Entrada", MsgBoxStyle.Information, "MENSAGEM")
        Else
            If Me.CaixaEntradaBloqueada = True Then Exit Sub
            Tela = New frmGerarC597
            Tela.Text = "Lanctos. de Ajustes em NF Mod.(06, 28, 29 e 66) - (C597) - (" & Me.cmbCaixaEntrada.Text.Trim & ")"
            Tela.Bloco = "C"
            Tela.CaixaEntrada = Me.CaixaEntradaSelecionada
            Tela.ConnectionStringSPED = Me.ConnectionStringSPED
            Tela.MySettingsConnectionStringMYGASGER = ConnectionStringDB2
            Tela.MySettingsConnectionStringCENTRALIZADOR = ConnectionStringDB
            Tela.MySettingsEstaServidorHistorico = My.Settings.EstaServidorHistorico
            Tela.MySettingsExercicioEscolhido = ExercicioEscolhido
            Tela.TSPED = Me.TSPED
            Tela.NomeCaixaEntrada = Me.NomeCaixaEntrada
            Tela.MySettingsUsuarioLogin = UsuarioLogin
            Me.Cursor = Cursors.WaitCursor : Application.DoEvents()
            Tela.ShowDialog()
        End If
    End Sub




#End Region

#Region " Menu NF-e "




#End Region

End Class
