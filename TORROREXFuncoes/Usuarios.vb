Public Class Usuarios
End Class
