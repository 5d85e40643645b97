''' <summary>
''' The library's cipher of hidden strings. Callers only import it (Imports
''' TORROREXFuncoes.Criptografia) and call none of its members, so it holds none: no decoder is
''' written.
''' </summary>
Public Class Criptografia
End Class
