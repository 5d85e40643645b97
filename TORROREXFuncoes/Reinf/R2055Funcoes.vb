Public Class R2055Funcoes
End Class
