Public Class R1070Funcoes
End Class
