Public Class NFCEEVE
End Class
