Public Class NF3eLida
End Class
