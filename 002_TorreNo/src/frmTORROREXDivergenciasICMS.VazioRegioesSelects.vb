Partial Public Class frmTORROREXDivergenciasICMS
    Inherits System.Windows.Forms.Form

#Region "Declarações"

#End Region

#Region "Monta Selects"
#End Region

End Class
