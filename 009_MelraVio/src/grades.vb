''' <summary>
''' Grade entry of a product: a description and its key, mapped from JSON.
''' </summary>
Public Class grades
    Public descricao As String
    Public gradeProdutoKey As Integer
End Class
