''' <summary>What the readers of the fiscal XML documents (NFCom, NF3e) share.</summary>
Friend Module LeitorDFe

    Friend Function Texto(ByVal ns As XNamespace, ByVal Pai As XElement, ByVal Tag As String) As String
        If Pai Is Nothing Then Return ""
        Dim e As XElement = Pai.Element(ns + Tag)
        If e Is Nothing Then Return ""
        Return e.Value.Trim
    End Function

    ''' <summary>CNPJ, CPF or idOutros of an emit/dest group.</summary>
    Friend Function Documento(ByVal ns As XNamespace, ByVal Pai As XElement) As String
        For Each Tag As String In {"CNPJ", "CPF", "idOutros"}
            Dim Numero As String = Texto(ns, Pai, Tag)
            If Numero <> "" Then Return Numero
        Next
        Return ""
    End Function

    ''' <summary>Reads the kept XML of a key through the caller's command (its connection and transaction).</summary>
    Friend Function BuscarXMLArquivado(ByVal cmd As OleDb.OleDbCommand, ByVal Tabela As String, ByVal ColunaChave As String, ByVal Chave As String) As String
        cmd.CommandText = "SELECT ConteudoXML FROM " & Tabela & " WITH (NOLOCK) WHERE " & ColunaChave & " = ?"
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("@" & ColunaChave, If(Chave, "").Trim)
        Dim Resultado As Object = cmd.ExecuteScalar
        cmd.Parameters.Clear()
        If Resultado Is Nothing OrElse IsDBNull(Resultado) Then Return ""
        Return Resultado.ToString
    End Function

End Module
