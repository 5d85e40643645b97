''' <summary>
''' Equivalent-product entry within a product, mapped from JSON by field name.
''' </summary>
Public Class Produtosequivalentescustoeprecovenda
    Public produtoKey As Integer
    Public descricao As String
    Public custoEquivalenteProduto As Boolean
    Public fatorPreco As Single
    Public subGrupo As String
End Class
