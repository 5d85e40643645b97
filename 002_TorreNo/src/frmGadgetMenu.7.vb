Imports System.Data.SqlClient
Imports TORROREXFuncoes
Partial Public Class frmGadgetMenu
    Inherits System.Windows.Forms.Form

#Region "VARIÁVEIS GLOBAIS"

#End Region





    ''' <summary>
    ''' Opens the log viewer for the selected inbox. It is restricted to the users linked to that
    ''' inbox, passed as a pipe-delimited list of user codes.
    ''' </summary>
    Private Sub btnCentralLogs_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCentralLogs.Click
        Dim UsuarioNaoTemAcesso As Boolean

        Try
            ' VERIFICAR PERMISSÃO DE ACESSO A ESTA FUNCIONALIDADE
            Dim oSeg As Seguranca = New Seguranca(My.Settings.UsuarioLogin)

            UsuarioNaoTemAcesso = Not oSeg.TelaAutorizada(ConnectionStringDB2, sender, PerfilUsuario)

            If UsuarioNaoTemAcesso = True Then
                MsgBox("Usuário Sem Permissão de Acesso!", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End Try


        'VERIFICA SE ESTÁ SELECIONADA UMA CAIXA DE ENTRADA 
        If cmbCaixaEntrada.SelectedIndex = -1 Or cmbCaixaEntrada.Text = "<todas as caixas de entrada que tenho permissão>" Then
            MsgBox("Selecione Uma Caixa de Entrada Específica na Barra de Ferramentas", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        If CaixaEntradaSelecionada.Trim.Length = 0 Then
            MsgBox("Selecione Uma Caixa de Entrada", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        If Me.CaixaEntradaBloqueada = True Then
            Exit Sub
        End If
        ' SelectUsuarios fills cmbUsuarios with the inbox's users. The combo is used only as a
        ' holder for the list built below.
        Dim oUsuarios As Usuarios = New Usuarios(My.Settings.UsuarioLogin)
        oUsuarios.DB.ConnectionString = ConnectionStringDB
        oUsuarios.SelectUsuarios(CaixaEntradaSelecionada, cmbUsuarios, Nothing, False, False)

        Dim Usuarios As String
        Usuarios = ""
        ' Each item is expected as "code - name"; only the text before the first "-" is kept.
        ' Example: items "101 - X" and "205 - Y" give "101|205|" before the trailing pipe is cut.
        For i = 0 To cmbUsuarios.Items.Count - 1
            Usuarios = Usuarios & cmbUsuarios.Items(i).ToString.Split("-")(0).Trim & "|"
        Next
        ' This guard matters when the inbox has no users. The list stays "" and Mid is never
        ' called with a length of -1, which would throw.
        If Usuarios.Trim.Length > 0 Then
            Usuarios = Mid(Usuarios, 1, Usuarios.Length - 1)
        End If
        Dim CentralLOg As frmSPEDConsultaLOG = New frmSPEDConsultaLOG(ConnectionStringDB2, ConnectionStringDB, ConnectionStringSPED)
        CentralLOg.CaixaEntrada = CaixaEntradaSelecionada
        CentralLOg.ListaUsuarios = Usuarios
        CentralLOg.TSPED = TSPED
        CentralLOg.ShowDialog()

    End Sub

End Class
