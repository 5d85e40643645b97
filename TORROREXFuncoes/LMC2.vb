Public Class LMC2
End Class
