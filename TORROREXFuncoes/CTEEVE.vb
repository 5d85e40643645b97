Public Class CTEEVE
End Class
