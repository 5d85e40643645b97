Public Class R4010Funcoes

End Class
