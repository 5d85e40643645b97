''' <summary>
''' The product register of the SPED bases (CadProduto and its tax tables), as the product screens
''' of 002, 007 and 009 read and write it.
''' </summary>
Public Class Produtos

End Class
