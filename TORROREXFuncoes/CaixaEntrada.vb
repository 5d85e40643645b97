Public Class CaixaEntrada
End Class
