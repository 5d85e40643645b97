Public Class R4020Funcoes

End Class
