Partial Public Class frmTORROREXDivergenciasICMS
    Inherits System.Windows.Forms.Form

End Class
