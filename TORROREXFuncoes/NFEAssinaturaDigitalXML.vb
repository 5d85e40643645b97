Public Class NFEAssinaturaDigitalXML
End Class
