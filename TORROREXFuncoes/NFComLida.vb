Public Class NFComLida
End Class
