Public Class NFEEVE
End Class
