Public Class Seguranca
End Class
