Public Class E111
End Class
