''' <summary>
''' The inboxes (TORROREXCaixaEntrada of the central base) that a user may process, with the
''' data of their centralizer needed to reach its base. The list is read when the object is made.
''' The profile decides the reach, as in the menus: below "5" every active inbox, "5" the inboxes
''' of the centralizers granted to the user (TORROREXUsuariosAdminCentralizadores), any other
''' profile only the inboxes granted one by one (TORROREXUsuariosAdminCaixasEntradas).
''' </summary>
Public Class UniversoCaixasEntradasPermitidas

    Public Class CaixaEntradaDadosBasicos
        Public Centralizador As String = ""
        Public NomeCentralizador As String = ""
        Public CaixaEntrada As String = ""
        Public NomeCaixaEntrada As String = ""
        Public TipoBase As String = ""
        Public ServidorLocalRemoto As String = ""
    End Class

    Public ListaCaixaEntradaPermitidas As New List(Of CaixaEntradaDadosBasicos)

    ''' <summary>The list's name given by the caller ("GFE"); kept for the caller, the reach
    ''' itself depends on the user and the profile.</summary>
    Public Sistema As String = ""

    Public Sub New(ByVal ConnectionStringMYGASGER As String, ByVal Sistema As String, ByVal Usuario As String, ByVal PerfilUsuario As String)

        Me.Sistema = Sistema

        Dim Conexao As New System.Data.OleDb.OleDbConnection(ConnectionStringMYGASGER)
        Dim Comando As New System.Data.OleDb.OleDbCommand
        Comando.Connection = Conexao
        Comando.CommandTimeout = 0

        Comando.CommandText = SQLCaixasPermitidas(PerfilUsuario)
        If PerfilUsuario >= "5" Then
            Comando.Parameters.AddWithValue("@CPF", If(Usuario, "").Trim)
        End If

        Try
            Conexao.Open()
            Dim RS As System.Data.OleDb.OleDbDataReader = Comando.ExecuteReader
            While RS.Read
                Dim Caixa As New CaixaEntradaDadosBasicos
                Caixa.Centralizador = RS("Centralizador").ToString.Trim
                Caixa.NomeCentralizador = RS("NomeCentralizador").ToString.Trim
                Caixa.CaixaEntrada = RS("CaixaEntrada").ToString.Trim
                Caixa.NomeCaixaEntrada = RS("NomeCaixaEntrada").ToString.Trim
                Caixa.TipoBase = RS("TipoBase").ToString.Trim
                Caixa.ServidorLocalRemoto = RS("ServidorLocalRemoto").ToString.Trim
                ListaCaixaEntradaPermitidas.Add(Caixa)
            End While
            RS.Close()
        Finally
            If Conexao.State = ConnectionState.Open Then Conexao.Close()
        End Try

    End Sub

    ''' <summary>
    ''' The query for the profile. Profiles are compared as strings, as the menus do. From "5" up
    ''' it takes one parameter, the user's CPF.
    ''' </summary>
    Public Shared Function SQLCaixasPermitidas(ByVal PerfilUsuario As String) As String
        Dim SQL As String = "select Centralizador = c.Identificacao, NomeCentralizador = c.Nome,"
        SQL &= " CaixaEntrada = e.Identificacao, NomeCaixaEntrada = e.Nome,"
        SQL &= " c.TipoBase, c.ServidorLocalRemoto"
        SQL &= " from TORROREXCaixaEntrada e (nolock), TORROREXCentralizador c (nolock)"
        SQL &= " where e.Centralizador = c.Identificacao"
        SQL &= " and c.Status = 'A' and e.Status = 'A'"
        If PerfilUsuario = "5" Then
            ' Centralizers granted to the user; one marked RestricaoCx = 'S' gives only the
            ' inboxes granted one by one.
            SQL &= " and exists (select 1 from TORROREXUsuariosAdminCentralizadores a (nolock)"
            SQL &= " where a.Centralizador = c.Identificacao and a.CPF = ?"
            SQL &= " and (isnull(a.RestricaoCx,'N') <> 'S'"
            SQL &= " or exists (select 1 from TORROREXUsuariosAdminCaixasEntradas u (nolock)"
            SQL &= " where u.CPF = a.CPF and u.Centralizador = e.Centralizador and u.CaixaEntrada = e.Identificacao)))"
        ElseIf PerfilUsuario > "5" Then
            SQL &= " and exists (select 1 from TORROREXUsuariosAdminCaixasEntradas u (nolock)"
            SQL &= " where u.CPF = ? and u.Centralizador = e.Centralizador and u.CaixaEntrada = e.Identificacao)"
        End If
        SQL &= " order by c.Identificacao, e.Identificacao"
        Return SQL
    End Function

End Class
