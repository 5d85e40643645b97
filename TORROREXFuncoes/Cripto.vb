Public Class Cripto
End Class
