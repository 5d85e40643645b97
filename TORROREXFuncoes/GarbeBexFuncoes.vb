Public Class GarbeBexFuncoes
End Class
