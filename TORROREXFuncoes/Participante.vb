Public Class Participante
End Class
