Public Class R4099Funcoes
End Class
