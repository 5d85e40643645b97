Public Class R9000Funcoes
End Class
