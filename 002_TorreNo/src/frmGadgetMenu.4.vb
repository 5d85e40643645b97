Imports TORROREXFuncoes
Partial Public Class frmGadgetMenu
    Inherits System.Windows.Forms.Form





    ''' <summary>
    ''' Opens the F150 screen for presumed credit on opening stock. It has the same checks as F130.
    ''' </summary>
    Private Sub mnuF150_Click(sender As Object, e As EventArgs) Handles mnuF150.Click

        Try
            Dim objSeguranca As Seguranca = New Seguranca(My.Settings.UsuarioLogin)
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

        If RegimeTributario.Trim.Length = 0 Then
            MsgBox("Caixa de Entrada Não Possui Configurado o Regime Tributário. Impossivel Prosseguir o Processamento!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        If IndAtivSPEDFederal.Trim.Length = 0 Then
            MsgBox("Caixa de Entrada Não Possui Configurado o Indicador de Atividade. Impossivel Prosseguir o Processamento!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        Dim prgBlocoF150 As frmF150 = New frmF150

        prgBlocoF150.Text = "Crédito Presumido Sobre Estoque de Abertura -    (" & cmbCaixaEntrada.Text.Trim & ")"
        prgBlocoF150.CaixaEntrada = CaixaEntradaSelecionada
        prgBlocoF150.ConnectionStringSPED = ConnectionStringSPED
        prgBlocoF150.MySettingsConnectionStringCENTRALIZADOR = ConnectionStringDB
        prgBlocoF150.MySettingsConnectionStringMYGASGER = ConnectionStringDB2
        prgBlocoF150.MySettingsEstaServidorHistorico = My.Settings.EstaServidorHistorico
        prgBlocoF150.MySettingsExercicioEscolhido = ExercicioEscolhido
        prgBlocoF150.TSPED = TSPED
        prgBlocoF150.ShowDialog()

    End Sub

    ''' <summary>
    ''' Opens the F600 screen. It has the same checks as F130.
    ''' </summary>
    Private Sub mnuF600_Click(sender As Object, e As EventArgs) Handles mnuF600.Click

        Try
            Dim objSeguranca As Seguranca = New Seguranca(My.Settings.UsuarioLogin)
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

        If RegimeTributario.Trim.Length = 0 Then
            MsgBox("Caixa de Entrada Não Possui Configurado o Regime Tributário. Impossivel Prosseguir o Processamento!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        If IndAtivSPEDFederal.Trim.Length = 0 Then
            MsgBox("Caixa de Entrada Não Possui Configurado o Indicador de Atividade. Impossivel Prosseguir o Processamento!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        ' The namespace-qualified name selects the form from TORROREXFuncoes. The local variable
        ' has the same name as the form class.
        Dim frmF600 As New TORROREXFuncoes.frmF600

        ' Unlike the other F screens, no title with the inbox name is set here.
        frmF600.CaixaEntrada = CaixaEntradaSelecionada
        frmF600.ConnectionStringSPED = ConnectionStringSPED
        frmF600.MySettingsConnectionStringMYGASGER = ConnectionStringDB2
        frmF600.MySettingsConnectionStringCENTRALIZADOR = ConnectionStringDB
        frmF600.MySettingsEstaServidorHistorico = My.Settings.EstaServidorHistorico
        frmF600.MySettingsExercicioEscolhido = ExercicioEscolhido
        frmF600.TSPED = TSPED
        frmF600.ShowDialog()

    End Sub


End Class
