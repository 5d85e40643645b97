Public Class C195
End Class
