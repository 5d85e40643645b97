''' <summary>
''' Supplier entry within a product, mapped to and from JSON through its public field names.
''' </summary>
Public Class Fornecedores
    Public fornecedorKey As Integer
    Public nomeRazao As String
    Public cpfCnpj As Long
    Public divisaoKey As Integer
    Public codigoReferencia As String
    Public tipoEmbalagemFaturamentoKey As Integer
    Public multiploCompraUnitaria As Single
    Public descricaoNf As String
End Class
