' Update reply: a list of per-field errors plus the product read from the JSON key data.
Imports Newtonsoft.Json

Public Class RetornoAtualizaProduto
    Public erros As List(Of erros) = New List(Of erros)
    <JsonProperty("data")>
    Public Produto As Produto
End Class

Public Class erros
    Public campo As String
    Public mensagem As String
End Class
