Imports TORROREXFuncoes
Imports TORROREXFuncoes.Diversos


Partial Public Class frmGadgetMenu
    Inherits System.Windows.Forms.Form






    Private Sub mnu1200ControleCreditosFiscaisICMS_Click(sender As Object, e As EventArgs) Handles mnu1200ControleCreditosFiscaisICMS.Click


        Try
            ' VALIDAR PERMISSÃO DO USUÁRIO CONECTADO PARA ACESSAR ESTA OPÇÃO DE MENU
            Dim seg As New Seguranca(My.Settings.UsuarioLogin)
            If Not seg.TelaAutorizada(ConnectionStringDB2, sender, PerfilUsuario) Then
                MsgBox("Usuário Sem Permissão de Acesso!", vbExclamation, "MENSAGEM")
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "MENSAGEM")
            Exit Sub
        End Try

        ' Caixa de Entrada
        If cmbCaixaEntrada.SelectedIndex = -1 Or cmbCaixaEntrada.Text = "<todas as caixas de entrada que tenho permissão>" Then
            MsgBox("Selecione Uma Caixa de Entrada Específica na Barra de Ferramentas", vbInformation, "MENSAGEM")
            Exit Sub
        End If
        If CaixaEntradaSelecionada.Trim.Length = 0 Then
            MsgBox("Selecione Uma Caixa de Entrada", vbInformation, "MENSAGEM")
            Exit Sub
        End If
        If CaixaEntradaBloqueada Then
            Exit Sub
        End If

        ' BUSCAR DADOS DA CAIXA DE ENTRADA
        Dim cx As New TORROREXFuncoes.CaixaEntrada(ConnectionStringDB2, ConnectionStringDB)
        cx.Identificacao = CaixaEntradaSelecionada
        If Not cx.SelectRegistro Then Exit Sub

        ' Abrir tela
        Dim r As New frmR1200
        r.MySettingsConnectionStringMYGASGER = ConnectionStringDB2
        r.MySettingsConnectionStringCENTRALIZADOR = ConnectionStringDB
        r.CaixaEntrada = CaixaEntradaSelecionada
        r.MySettingsUsuarioLogin = UsuarioLogin
        r.UF = cx.UF

        ' Abrir tela R1200
        r.ShowDialog()

    End Sub

    Private Sub TicktsImportacao_SPEDReverso_Click(sender As Object, e As EventArgs) Handles TicktsImportacao_SPEDReverso.Click
        Dim SPED As New frmAppFilasTSped_Preto
        SPED.PerfilUsuario = PerfilUsuario
        SPED.WSProducaoPRD = WSProducaoPRD
        SPED.PRD = PRD
        SPED.INV = INV
        SPED.ConnectionStringSPED = ConnectionStringSPED
        SPED.ShowDialog()
    End Sub
End Class
