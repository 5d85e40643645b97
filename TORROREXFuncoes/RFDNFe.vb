''' <summary>
''' The NF-e names of the library under its RFD name. Its one caller only imports it
''' (Imports TORROREXFuncoes.RFDNFe) and uses none of its members, so it holds none.
''' </summary>
Public Class RFDNFe
End Class
