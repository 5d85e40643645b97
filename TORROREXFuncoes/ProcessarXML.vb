Public Class ProcessarXML
End Class
