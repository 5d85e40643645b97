Public Class TORROREXObservacoes
End Class
