''' <summary>
''' Per-store quantities of a product, keyed by lojaKey and mapped from JSON.
''' </summary>
Public Class Sortimento
    Public lojaKey As Integer
    Public quantidadeExposicao As Integer
    Public quantidadePontoExtra As Integer
    Public ultimaAtualizacao As String
End Class
