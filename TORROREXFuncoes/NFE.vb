Public Class NFE
    Public Enum UrlWSDL
        NfeConsulta
    End Enum
End Class
