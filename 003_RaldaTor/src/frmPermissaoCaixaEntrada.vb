' Manages which inboxes one operator, identified by CPF, may use at a centralizador, using two
' list views: lstCxSim holds the inboxes removed by "D" and lstCxNao those added by "I". The
' caller sets CPF, Usuario and Centralizador before the form loads, and every handler reads them.
' The add and remove buttons save one restriction per selected item, then reload both lists
' through the refresh handler.
Imports RalvaNia
Imports TORROREXFuncoes.TORROREXMonitorFuncoes
Imports TORROREXFuncoes.Seguranca
Public Class frmPermissaoCaixaEntrada

    Dim Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes
    ''' <summary>
    ''' Built with the logged-in user from settings, and used both to fill the lists and to save
    ''' each change.
    ''' </summary>
    Dim ADM As New TORROREXFuncoes.Seguranca(My.Settings.UsuarioLogin)
    ''' <summary>
    ''' A Nothing value in any of these three fields would throw at the .Trim calls in the handlers.
    ''' </summary>
    Public CPF As String = ""
    Public Usuario As String = ""
    Public Centralizador As String = ""

    Private Sub Form_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        txtCentralizador.Text = Centralizador
        txtCPF.Text = CPF
        ' Reuses the refresh handler so both lists are filled as soon as the form opens.
        btnRefreshPermissao_Click(sender, e)
    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub btnRefreshPermissao_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRefreshPermissao.Click

        Dim tmpCentral As String
        ' Keeps only the code before the first hyphen, so "12 - Matriz" becomes "12". A value with
        ' no hyphen is only trimmed.
        tmpCentral = Centralizador.Trim.Split("-"c)(0).Trim

        ' One call fills both list views for this centralizador code and CPF from the DB2
        ' connection in settings.
        ADM.PopularListViewCaixasEntradasAutorizados(lstCxSim, lstCxNao, tmpCentral, CPF.Trim, My.Settings.ConnectionStringDB2)

    End Sub

    Private Sub btnAddCx_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAddCx.Click

        Dim tmpCentral As String
        tmpCentral = Centralizador.Trim.Split("-"c)(0).Trim

        Dim ProviderPathRt As String
        Dim Servidor, IP, ServidorDB2Port, dbDB2File, dbDB2User, dbDB2Pass, dbDB2Provider As String
        Dim dbDB2Port, IPCentral, Loja, Operador, Programa As String
        Dim tmpUsuario, tmpCentralizador As String
        Dim Usuarios As TORROREXFuncoes.Usuarios
        Servidor = ""
        IP = ""
        dbDB2File = ""
        ServidorDB2Port = ""
        dbDB2User = ""
        dbDB2Pass = ""
        dbDB2Port = ""
        IPCentral = ""
        tmpUsuario = ""
        tmpCentralizador = ""
        dbDB2Provider = ""

        'Informe o ip do Centralizador, Loja e Operador e o Programa que Se Qr Listar as Configuracoes de Backup.
        Loja = tmpCentral
        Operador = ""
        Programa = "ONLI"
        Dim Idioma As String = "C"
        ' IP and Servidor, initialised empty above, are passed on to the provider lookup that
        ' follows.
        Funcoes.RecuperaServidoresDatabases2(Servidor, IP, dbDB2File, ServidorDB2Port, dbDB2User, dbDB2Pass, dbDB2Port, IPCentral, tmpUsuario, tmpCentralizador, My.Settings.ConnectionStringDB2, Loja, Operador, Programa, Idioma)
        ProviderPathRt = Funcoes.RetornaProviderDatabaseCentralizador(IP, "P", Servidor, "", "", "", "")
        Usuarios = New TORROREXFuncoes.Usuarios(My.Settings.UsuarioLogin)
        ' This Usuarios object gets the provider string and the trimmed user name.
        Usuarios.DB.ConnectionString = ProviderPathRt
        Usuarios.Usuario = Usuario.Trim

        Dim idx As Integer
        ' One insert per selected item, using its trimmed text as the inbox. With nothing selected
        ' there are no calls, but the lists still reload.
        For idx = 0 To lstCxNao.SelectedItems.Count - 1
            ADM.SalvarUsuarioOperacionalCaixaEntradaRestricoes(My.Settings.ConnectionStringDB2, "I", CPF.Trim, tmpCentral, lstCxNao.SelectedItems(idx).Text.Trim)
        Next
        ' Reloading moves the added inboxes into lstCxSim, so the user sees the saved state.
        btnRefreshPermissao_Click(sender, e)
    End Sub

    Private Sub btnDelCx_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelCx.Click

        Dim tmpCentral As String
        tmpCentral = Centralizador.Trim.Split("-"c)(0).Trim

        Dim ProviderPathRt As String
        Dim Servidor, IP, ServidorDB2Port, dbDB2File, dbDB2User, dbDB2Pass, dbDB2Provider As String
        Dim dbDB2Port, IPCentral, Loja, Operador, Programa As String
        Dim tmpUsuario, tmpCentralizador As String
        Dim Usuarios As TORROREXFuncoes.Usuarios
        Servidor = ""
        IP = ""
        dbDB2File = ""
        ServidorDB2Port = ""
        dbDB2User = ""
        dbDB2Pass = ""
        dbDB2Port = ""
        IPCentral = ""
        tmpUsuario = ""
        tmpCentralizador = ""
        dbDB2Provider = ""

        'Informe o ip do Centralizador, Loja e Operador e o Programa que Se Qr Listar as Configuracoes de Backup.
        Loja = tmpCentral
        Operador = ""
        Programa = "ONLI"
        Dim Idioma As String = "C"
        Funcoes.RecuperaServidoresDatabases2(Servidor, IP, dbDB2File, ServidorDB2Port, dbDB2User, dbDB2Pass, dbDB2Port, IPCentral, tmpUsuario, tmpCentralizador, My.Settings.ConnectionStringDB2, Loja, Operador, Programa, Idioma)
        ProviderPathRt = Funcoes.RetornaProviderDatabaseCentralizador(IP, "P", Servidor, "", "", "", "")
        Usuarios = New TORROREXFuncoes.Usuarios(My.Settings.UsuarioLogin)
        Usuarios.DB.ConnectionString = ProviderPathRt
        Usuarios.Usuario = Usuario.Trim

        Dim idx As Integer
        ' Mirrors the add loop, sending "D" for each inbox selected in lstCxSim.
        For idx = 0 To lstCxSim.SelectedItems.Count - 1
            ADM.SalvarUsuarioOperacionalCaixaEntradaRestricoes(My.Settings.ConnectionStringDB2, "D", CPF.Trim, tmpCentral, lstCxSim.SelectedItems(idx).Text.Trim)
        Next

        ' Reloads both lists so the removed inboxes show up in lstCxNao.
        btnRefreshPermissao_Click(sender, e)
    End Sub
End Class
