Public Class R1050Funcoes
End Class
