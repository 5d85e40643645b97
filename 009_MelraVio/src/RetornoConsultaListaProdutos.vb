' One page of query results; the product list arrives under the JSON key data.
Imports Newtonsoft.Json

Public Class RetornoConsultaListaProdutos
    Public currentPage As Integer
    Public pageSize As Integer
    <JsonProperty("data")>
    Public ListaProdutos As List(Of Produto)
End Class
