Public Class TSPEDMalote
End Class
