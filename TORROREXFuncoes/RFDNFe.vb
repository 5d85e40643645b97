Public Class RFDNFe
End Class
