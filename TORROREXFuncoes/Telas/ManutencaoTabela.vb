''' <summary>
''' A gravação das telas de manutenção da biblioteca: transforma as linhas incluídas, alteradas e
''' excluídas de uma DataTable em INSERT, UPDATE e DELETE com parâmetros posicionais e os executa
''' numa só transação da conexão dada.
''' </summary>
Friend NotInheritable Class ManutencaoTabela

    Friend Class Comando
        Public SQL As String
        Public ReadOnly Valores As New List(Of Object)
    End Class

    Private Sub New()
    End Sub

    ''' <summary>
    ''' Os comandos que levam à tabela do banco as mudanças de Dados: Chaves identificam a linha (com
    ''' os valores originais), Colunas são as gravadas.
    ''' </summary>
    Public Shared Function MontaComandos(ByVal Tabela As String, ByVal Dados As DataTable, ByVal Chaves() As String, ByVal Colunas() As String) As List(Of Comando)
        Dim Lista As New List(Of Comando)
        For Each Linha As DataRow In Dados.Rows
            Select Case Linha.RowState
                Case DataRowState.Deleted
                    Dim c As New Comando
                    c.SQL = "DELETE " & Tabela & " WHERE " & CondicaoChaves(Chaves, Linha, c.Valores)
                    Lista.Add(c)
                Case DataRowState.Modified
                    Dim c As New Comando
                    Dim Sets As New List(Of String)
                    For Each Coluna As String In Colunas
                        Sets.Add(Coluna & " = ?")
                        c.Valores.Add(Valor(Linha(Coluna)))
                    Next
                    c.SQL = "UPDATE " & Tabela & " SET " & String.Join(", ", Sets) & " WHERE " & CondicaoChaves(Chaves, Linha, c.Valores)
                    Lista.Add(c)
                Case DataRowState.Added
                    Dim c As New Comando
                    Dim Todas As New List(Of String)(Chaves)
                    For Each Coluna As String In Colunas
                        If Not Todas.Contains(Coluna) Then Todas.Add(Coluna)
                    Next
                    For Each Coluna As String In Todas
                        c.Valores.Add(Valor(Linha(Coluna)))
                    Next
                    c.SQL = "INSERT INTO " & Tabela & " (" & String.Join(", ", Todas) & ") VALUES (" & String.Join(", ", Todas.Select(Function(x) "?")) & ")"
                    Lista.Add(c)
            End Select
        Next
        Return Lista
    End Function

    Private Shared Function CondicaoChaves(ByVal Chaves() As String, ByVal Linha As DataRow, ByVal Valores As List(Of Object)) As String
        Dim Partes As New List(Of String)
        For Each Chave As String In Chaves
            Partes.Add(Chave & " = ?")
            Valores.Add(Valor(Linha(Chave, DataRowVersion.Original)))
        Next
        Return String.Join(" AND ", Partes)
    End Function

    Private Shared Function Valor(ByVal v As Object) As Object
        If v Is Nothing Then Return DBNull.Value
        If TypeOf v Is String Then Return DirectCast(v, String).Trim
        Return v
    End Function

    ''' <summary>Executa os comandos numa transação: ou todos valem, ou nenhum.</summary>
    Public Shared Sub Executar(ByVal ConnectionString As String, ByVal Comandos As List(Of Comando))
        If Comandos.Count = 0 Then Exit Sub
        Using Conexao As New System.Data.OleDb.OleDbConnection(ConnectionString)
            Conexao.Open()
            Dim Transacao As System.Data.OleDb.OleDbTransaction = Conexao.BeginTransaction()
            Try
                For Each c As Comando In Comandos
                    Using cmd As New System.Data.OleDb.OleDbCommand(c.SQL, Conexao, Transacao)
                        cmd.CommandTimeout = 0
                        For i As Integer = 0 To c.Valores.Count - 1
                            cmd.Parameters.AddWithValue("@p" & i, If(c.Valores(i), DBNull.Value))
                        Next
                        cmd.ExecuteNonQuery()
                    End Using
                Next
                Transacao.Commit()
            Catch
                Transacao.Rollback()
                Throw
            End Try
        End Using
    End Sub

    ''' <summary>Grava as mudanças de Dados na tabela e, dando certo, as aceita.</summary>
    Public Shared Sub Gravar(ByVal ConnectionString As String, ByVal Tabela As String, ByVal Dados As DataTable, ByVal Chaves() As String, ByVal Colunas() As String)
        Executar(ConnectionString, MontaComandos(Tabela, Dados, Chaves, Colunas))
        Dados.AcceptChanges()
    End Sub

End Class
