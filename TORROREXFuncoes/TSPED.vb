Public Class TSPED
End Class
