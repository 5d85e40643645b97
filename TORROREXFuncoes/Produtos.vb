Public Class Produtos
End Class
