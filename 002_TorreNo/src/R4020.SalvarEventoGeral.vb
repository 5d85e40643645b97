Imports TORROREXFuncoes

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class R4020
    Inherits System.Windows.Forms.Form

    'Exigido pelo Windows Form Designer

    ''' <summary>
    ''' A Boolean field starts as False, so the form begins with this requirement switched off until
    ''' code sets it.
    ''' </summary>
    Private ExigirSalvarEventoGeral As Boolean

End Class
