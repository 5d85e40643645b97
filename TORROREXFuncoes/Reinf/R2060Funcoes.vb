Public Class R2060Funcoes
End Class
