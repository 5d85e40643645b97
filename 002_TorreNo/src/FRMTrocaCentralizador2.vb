''' <summary>
''' The screen where an administrator picks the centralizer to work on (the menu's
''' btnCentralizador, also run by the menu's Load). The caller sets the session values before
''' ShowDialog and reads back OKEscolha, IDCentralizador, CaixasEntradasRestritas,
''' PerfilUsuario, ExercicioEscolhido and IPServerHist. The list holds the centralizers the
''' user administers (every active one for the support profiles), as the library lists them; the
''' current centralizer comes selected.
''' </summary>
Public Class FRMTrocaCentralizador2

    Public ConnectionStringDB2 As String = ""
    Public IDCentralizador As String = ""
    Public UsuarioLogin As String = ""
    Public OrigemTela As String = ""
    Public AdminUser As String = ""
    Public PerfilUsuario As String = ""
    Public ExercicioEscolhido As String = ""
    Public IPServerHist As String = ""

    ''' <summary>The inboxes the user is limited to in the chosen centralizer ("'A','B'"), "" for none.</summary>
    Public CaixasEntradasRestritas As String = ""

    ''' <summary>True once a centralizer was chosen with OK; False when the screen is cancelled.</summary>
    Public OKEscolha As Boolean = False

    Private Sub FRMTrocaCentralizador2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        OKEscolha = False
        Try
            Dim Seguranca As New TORROREXFuncoes.Seguranca(UsuarioLogin)
            Seguranca.PopularListaCentralizadores(lstCentralizadores, UsuarioLogin, ConnectionStringDB2)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "MENSAGEM")
        End Try
        lstCentralizadores.MultiSelect = False

        For Each Item As ListViewItem In lstCentralizadores.Items
            If Item.Text.Trim = IDCentralizador.Trim Then
                Item.Selected = True
                Item.EnsureVisible()
            End If
        Next
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If lstCentralizadores.SelectedItems.Count = 0 Then
            MsgBox("Selecione um Centralizador", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MENSAGEM")
            Exit Sub
        End If

        Dim Escolhido As String = lstCentralizadores.SelectedItems(0).Text.Trim
        Try
            CaixasEntradasRestritas = CaixasRestritas(Escolhido)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End Try

        IDCentralizador = Escolhido
        OKEscolha = True
        Me.Close()
    End Sub

    Private Sub lstCentralizadores_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstCentralizadores.DoubleClick
        btnOK_Click(sender, e)
    End Sub

    Private Sub btnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        OKEscolha = False
        Me.Close()
    End Sub

    ''' <summary>
    ''' The inboxes granted one by one to the user in the centralizer, quoted and joined by ",",
    ''' when the centralizer is marked RestricaoCx = 'S' for the user; "" otherwise.
    ''' </summary>
    Private Function CaixasRestritas(ByVal Centralizador As String) As String
        Dim Caixas As New List(Of String)
        Using Conexao As New OleDbConnection(ConnectionStringDB2)
            Dim Comando As New OleDbCommand("select e.CaixaEntrada" & _
                " from TORROREXUsuariosAdmin u (nolock), TORROREXUsuariosAdminCentralizadores a (nolock), TORROREXUsuariosAdminCaixasEntradas e (nolock)" & _
                " where (u.Usuario = ? or u.CPF = ?) and a.CPF = u.CPF and a.Centralizador = ? and isnull(a.RestricaoCx,'N') = 'S'" & _
                " and e.CPF = a.CPF and e.Centralizador = a.Centralizador order by e.CaixaEntrada", Conexao)
            Comando.Parameters.AddWithValue("@Usuario", UsuarioLogin.Trim)
            Comando.Parameters.AddWithValue("@CPF", UsuarioLogin.Trim)
            Comando.Parameters.AddWithValue("@Centralizador", Centralizador)
            Conexao.Open()
            Using Leitor As OleDbDataReader = Comando.ExecuteReader
                While Leitor.Read
                    Caixas.Add("'" & Leitor("CaixaEntrada").ToString.Trim.Replace("'", "''") & "'")
                End While
            End Using
        End Using
        Return String.Join(",", Caixas.ToArray)
    End Function

End Class
