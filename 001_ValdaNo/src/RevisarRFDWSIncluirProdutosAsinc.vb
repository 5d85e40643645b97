''' <summary>
''' Applies to one SPED base the product inclusions that the RFDWS service left in
''' EFDBufferRevisaoProdutos: those of one request of the queue (IncluirProdutoLote), or those
''' sent without one, which wait under IDSolicitacao -999. The SPED base does the revision in its
''' procedure PrRevisarRFDWSIncluirProdutosAsinc, for the request and the UF of its inboxes.
''' </summary>
Public Class RevisarRFDWSIncluirProdutosAsinc

    Public Sub Processar(ByVal NomeDatabaseSPED As String, ByVal IPServidorSPED As String, ByVal UF As String, Optional ByVal IDSolicitacao As String = "-999")
        Dim Conexao As New System.Data.OleDb.OleDbConnection(TORROREXFuncoes.TORROREXMonitorFuncoes.RetornaProviderDatabaseGenericoNoProvedor(IPServidorSPED, NomeDatabaseSPED, "Robo ValdaNo"))
        Dim Comando As New System.Data.OleDb.OleDbCommand("exec PrRevisarRFDWSIncluirProdutosAsinc @IDSolicitacao = ?, @UF = ?", Conexao)
        Comando.CommandTimeout = 0
        Comando.Parameters.AddWithValue("IDSolicitacao", IDSolicitacao)
        Comando.Parameters.AddWithValue("UF", UF)
        Try
            Conexao.Open()
            Comando.ExecuteNonQuery()
        Finally
            If Conexao.State = ConnectionState.Open Then Conexao.Close()
        End Try
    End Sub

End Class
