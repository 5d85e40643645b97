Public Class Certificado
End Class
