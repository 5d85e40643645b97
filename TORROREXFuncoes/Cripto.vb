''' <summary>
''' The library's cipher of hidden strings. Callers only import it (Imports TORROREXFuncoes.Cripto)
''' and call none of its members, so it holds none: no decoder is written.
''' </summary>
Public Class Cripto
End Class
