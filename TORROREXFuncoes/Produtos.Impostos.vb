''' <summary>
''' Synchronisation of the taxes of the products of a SPED base with the tax matrix: each
''' product takes the rows, released to production, of its referential (ProdutoReferencialSPED)
''' in RFDCAT.dbo.EFDMatrizProdutosFederal and EFDMatrizProdutosSefaz.
''' </summary>
Partial Public Class Produtos

    ''' <summary>The codes of a comma-separated list ("P1,P2," or "P1, P2"): trimmed, without blanks or repeats.</summary>
    Public Shared Function ListaProdutos(ByVal Produtos As String) As List(Of String)
        Dim Lista As New List(Of String)
        For Each Codigo As String In If(Produtos, "").Split(","c)
            Dim Valor As String = Codigo.Trim
            If Valor.Length <> 0 AndAlso Not Lista.Contains(Valor) Then Lista.Add(Valor)
        Next
        Return Lista
    End Function

    ''' <summary>
    ''' Replaces, in the SPED base, the federal taxes (SincronizarFederal) and the state taxes
    ''' (SincronizarSefaz, of UF only when UF is given) of the listed products by the rows of
    ''' their referentials released to production in the matrix. Products blocked for tax
    ''' import (BloqueadoImpSped "S") are left as they are. The copied columns are those that
    ''' the product table and the matrix table both have. Every product touched is stamped
    ''' (DataAlteracaoRoboImpostos, UsuarioAlteracao) and, with GravarLog, gets a line in
    ''' Produtos_Log. All of it is one transaction; the steps are shown in lblStatus when
    ''' given. True when done (also for an empty list); an error is thrown to the caller.
    ''' </summary>
    Public Function SincronizaImpostos3(ByVal SincronizarFederal As Boolean, ByVal SincronizarSefaz As Boolean, ByVal Usuario As String,
                                        ByVal GravarLog As Boolean, ByVal UF As String, ByVal Produtos As String,
                                        ByVal lblStatus As System.Windows.Forms.Label) As Boolean
        Dim Lista As List(Of String) = ListaProdutos(Produtos)
        If Lista.Count = 0 Then Return True

        Dim Conexao As New System.Data.OleDb.OleDbConnection(ConnectionStringSPED)
        Dim Transacao As System.Data.OleDb.OleDbTransaction = Nothing
        Try
            MostraStatus(lblStatus, "Sincronizando Impostos de " & Lista.Count & " Produto(s) ...")
            Conexao.Open()
            Transacao = Conexao.BeginTransaction()

            Executa(Conexao, Transacao, "CREATE TABLE #tSincProdutos (Produto varchar(25) NOT NULL PRIMARY KEY)")
            For Each Codigo As String In Lista
                Executa(Conexao, Transacao, "INSERT #tSincProdutos (Produto) VALUES (?)", Codigo)
            Next

            If SincronizarFederal Then
                MostraStatus(lblStatus, "Sincronizando Impostos Federais ...")
                CopiaImpostosMatriz(Conexao, Transacao, "ProdutosFederal", "EFDMatrizProdutosFederal", "")
            End If
            If SincronizarSefaz Then
                MostraStatus(lblStatus, "Sincronizando Impostos Estaduais ...")
                CopiaImpostosMatriz(Conexao, Transacao, "ProdutosSefaz", "EFDMatrizProdutosSefaz", If(UF, "").Trim)
            End If

            Executa(Conexao, Transacao,
                "UPDATE Produtos SET DataAlteracaoRoboImpostos = GETDATE(), UsuarioAlteracao = ?" &
                " WHERE cnpjcpfMandatorio = ? AND Produto IN (SELECT Produto FROM #tSincProdutos) AND ISNULL(BloqueadoImpSped, 'N') <> 'S'",
                If(Usuario, "").Trim, CnpjCpfMandatorioPadrao)
            If GravarLog Then
                Executa(Conexao, Transacao,
                    "INSERT Produtos_Log (Produto, Descricao, DataHora, Usuario, AcaoExecutada, Sinc, Texto, DataAlteracaoTela, UsuarioAlteracaoTela)" &
                    " SELECT p.Produto, p.Descricao, GETDATE(), ?, 'A', 'N', ? + ISNULL(RTRIM(p.ProdutoReferencialSPED), ''), NULL, NULL" &
                    " FROM Produtos p WHERE p.cnpjcpfMandatorio = ? AND p.Produto IN (SELECT Produto FROM #tSincProdutos) AND ISNULL(p.BloqueadoImpSped, 'N') <> 'S'",
                    If(Usuario, "").Trim, "Impostos Sincronizados com a Matriz pelo Referencial ", CnpjCpfMandatorioPadrao)
            End If

            Executa(Conexao, Transacao, "DROP TABLE #tSincProdutos")
            Transacao.Commit()
            MostraStatus(lblStatus, "Sincronização de Impostos Concluída.")
            Return True
        Catch
            If Transacao IsNot Nothing Then
                Try
                    Transacao.Rollback()
                Catch
                End Try
            End If
            MostraStatus(lblStatus, "Sincronização de Impostos Interrompida.")
            Throw
        Finally
            If Conexao.State = ConnectionState.Open Then Conexao.Close()
        End Try
    End Function

    ''' <summary>
    ''' The product table's rows of the listed products are replaced by the matrix rows of
    ''' their referentials: the key columns (cnpjcpfMandatorio, Produto) come from the product,
    ''' every other column both tables have from the matrix.
    ''' </summary>
    Private Sub CopiaImpostosMatriz(ByVal Conexao As System.Data.OleDb.OleDbConnection, ByVal Transacao As System.Data.OleDb.OleDbTransaction,
                                    ByVal TabelaProdutos As String, ByVal TabelaMatriz As String, ByVal UF As String)
        Dim Colunas As New List(Of String)
        Dim Consulta As New System.Data.OleDb.OleDbCommand(
            "SELECT c.name FROM sys.columns c WHERE c.object_id = OBJECT_ID(?) AND c.is_computed = 0 AND c.is_identity = 0" &
            " AND c.name NOT IN ('cnpjcpfMandatorio', 'Produto')" &
            " AND EXISTS (SELECT 1 FROM RFDCAT.sys.columns m WHERE m.object_id = OBJECT_ID(?) AND m.name = c.name) ORDER BY c.column_id", Conexao, Transacao)
        Consulta.Parameters.AddWithValue("?", "dbo." & TabelaProdutos)
        Consulta.Parameters.AddWithValue("?", "RFDCAT.dbo." & TabelaMatriz)
        Using Leitor As System.Data.OleDb.OleDbDataReader = Consulta.ExecuteReader()
            While Leitor.Read()
                Colunas.Add(Leitor.GetString(0))
            End While
        End Using

        Dim FiltroUF As String = If(UF.Length <> 0, " AND t.UF = ?", "")
        Dim Valores As New List(Of Object) From {CnpjCpfMandatorioPadrao}
        If UF.Length <> 0 Then Valores.Add(UF)
        Executa(Conexao, Transacao,
            "DELETE t FROM " & TabelaProdutos & " t INNER JOIN Produtos p ON (p.cnpjcpfMandatorio = t.cnpjcpfMandatorio AND p.Produto = t.Produto)" &
            " WHERE t.cnpjcpfMandatorio = ? AND t.Produto IN (SELECT Produto FROM #tSincProdutos) AND ISNULL(p.BloqueadoImpSped, 'N') <> 'S'" & FiltroUF,
            Valores.ToArray)

        Dim Lista As String = String.Join(", ", Colunas.Select(Function(c) "[" & c & "]"))
        Dim ListaMatriz As String = String.Join(", ", Colunas.Select(Function(c) "m.[" & c & "]"))
        Executa(Conexao, Transacao,
            "INSERT " & TabelaProdutos & " (cnpjcpfMandatorio, Produto" & If(Lista.Length <> 0, ", " & Lista, "") & ")" &
            " SELECT p.cnpjcpfMandatorio, p.Produto" & If(ListaMatriz.Length <> 0, ", " & ListaMatriz, "") &
            " FROM Produtos p INNER JOIN RFDCAT.dbo." & TabelaMatriz & " m ON (m.Produto = p.ProdutoReferencialSPED)" &
            " WHERE p.cnpjcpfMandatorio = ? AND p.Produto IN (SELECT Produto FROM #tSincProdutos) AND ISNULL(p.BloqueadoImpSped, 'N') <> 'S'" &
            " AND ISNULL(m.flagProducao, 'N') = 'S'" & If(UF.Length <> 0, " AND m.UF = ?", ""),
            Valores.ToArray)
    End Sub

    Private Shared Sub Executa(ByVal Conexao As System.Data.OleDb.OleDbConnection, ByVal Transacao As System.Data.OleDb.OleDbTransaction,
                               ByVal SQL As String, ByVal ParamArray Valores() As Object)
        Dim Comando As New System.Data.OleDb.OleDbCommand(SQL, Conexao, Transacao)
        Comando.CommandTimeout = 0
        For Each Valor As Object In Valores
            Comando.Parameters.AddWithValue("?", If(Valor, DBNull.Value))
        Next
        Comando.ExecuteNonQuery()
    End Sub

    Private Shared Sub MostraStatus(ByVal lblStatus As System.Windows.Forms.Label, ByVal Texto As String)
        If lblStatus Is Nothing Then Exit Sub
        lblStatus.Text = Texto
        lblStatus.Refresh()
    End Sub

End Class
