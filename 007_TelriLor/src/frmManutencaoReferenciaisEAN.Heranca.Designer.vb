Partial Class frmManutencaoReferenciaisEAN
    Inherits System.Windows.Forms.Form

End Class
