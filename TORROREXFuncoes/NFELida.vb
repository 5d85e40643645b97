Public Class NFELida
    Public Class NFEEstrutura
    End Class
End Class
