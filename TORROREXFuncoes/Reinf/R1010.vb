Public Class R1010
End Class
