''' <summary>
''' Leitura das notificações que a equipe publica em TORROREXMatrizNotificacoes (a manutenção delas
''' é a tela de notificações do TelriLor): lista as já liberadas para leitura, da mais nova para a
''' mais antiga, e mostra o texto da escolhida.
''' </summary>
Public Class frmTORROREXNotificacoes

    Public MySettingsConnectionStringDB2 As String = ""
    Public MySettingsUsuarioLogin As String = ""
    Public Sistema As String = ""
    Public Origem As String = ""

    Private Sub frmTORROREXNotificacoes_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        DataGridView1.AutoGenerateColumns = False
        If MySettingsConnectionStringDB2.Trim.Length <> 0 Then Carregar()
    End Sub

    Private Sub Carregar()
        Try
            DataGridView1.DataSource = AcessoBanco.Consultar(MySettingsConnectionStringDB2,
                "SELECT DataHoraCriacao, Titulo, Texto FROM TORROREXMatrizNotificacoes (nolock)" &
                " WHERE DataHoraLiberadoLeitura IS NOT NULL AND DataHoraLiberadoLeitura <= GETDATE()" &
                " ORDER BY DataHoraCriacao DESC")
        Catch ex As Exception
            MsgBox("Erro ao Carregar as Notificações: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        End Try
        MostrarTexto()
    End Sub

    Private Sub MostrarTexto()
        txtTexto.Text = ""
        If DataGridView1.CurrentRow Is Nothing Then Exit Sub
        Dim Linha As DataRowView = TryCast(DataGridView1.CurrentRow.DataBoundItem, DataRowView)
        If Linha IsNot Nothing Then txtTexto.Text = Linha("Texto").ToString
    End Sub

    Private Sub DataGridView1_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.SelectionChanged
        MostrarTexto()
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        Carregar()
    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

End Class
