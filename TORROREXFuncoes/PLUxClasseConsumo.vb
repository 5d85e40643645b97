Public Class PLUxClasseConsumo
End Class
