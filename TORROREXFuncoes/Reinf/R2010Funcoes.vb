Public Class R2010Funcoes

End Class
