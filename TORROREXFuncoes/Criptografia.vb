Public Class Criptografia
End Class
