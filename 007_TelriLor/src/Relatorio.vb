Partial Class Relatorio
End Class
