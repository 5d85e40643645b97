Public Class TSPEDCompetencia
End Class
