Public Class R2099Funcoes
End Class
