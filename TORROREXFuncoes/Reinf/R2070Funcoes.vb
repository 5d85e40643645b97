Public Class R2070Funcoes

End Class
