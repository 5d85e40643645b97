''' <summary>
''' The database calls shared by the session classes (DadosSPED, Seguranca, CaixaEntrada, TSPED...):
''' one command with positional parameters on its own OleDb connection, opened and closed here.
''' </summary>
Friend NotInheritable Class AcessoBanco

    ''' <summary>Runs a query with positional parameters and returns its rows.</summary>
    Public Shared Function Consultar(ByVal ConnectionString As String, ByVal SQL As String, ByVal ParamArray Valores() As Object) As DataTable
        Dim Tabela As New DataTable("Tabela")
        Dim Conexao As New System.Data.OleDb.OleDbConnection(ConnectionString)
        Dim Comando As New System.Data.OleDb.OleDbCommand(SQL, Conexao)
        Comando.CommandTimeout = 0
        For i As Integer = 0 To Valores.Length - 1
            Comando.Parameters.AddWithValue("@p" & i, If(Valores(i), DBNull.Value))
        Next
        Try
            Conexao.Open()
            Dim Adaptador As New System.Data.OleDb.OleDbDataAdapter(Comando)
            Adaptador.Fill(Tabela)
        Finally
            If Conexao.State = ConnectionState.Open Then Conexao.Close()
        End Try
        Return Tabela
    End Function

    ''' <summary>Runs a command with positional parameters and returns the rows it changed.</summary>
    Public Shared Function Executar(ByVal ConnectionString As String, ByVal SQL As String, ByVal ParamArray Valores() As Object) As Integer
        Dim Conexao As New System.Data.OleDb.OleDbConnection(ConnectionString)
        Dim Comando As New System.Data.OleDb.OleDbCommand(SQL, Conexao)
        Comando.CommandTimeout = 0
        For i As Integer = 0 To Valores.Length - 1
            Comando.Parameters.AddWithValue("@p" & i, If(Valores(i), DBNull.Value))
        Next
        Try
            Conexao.Open()
            Return Comando.ExecuteNonQuery()
        Finally
            If Conexao.State = ConnectionState.Open Then Conexao.Close()
        End Try
    End Function

End Class
