Public Class NFE
End Class
