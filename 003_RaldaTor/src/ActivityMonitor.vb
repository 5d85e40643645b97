Namespace ActivityMonitor

    ''' <summary>
    ''' The menu's monitor of an inactive application (frmMenu's AplicacaoInativa). The menu only
    ''' creates it; no member of it is called.
    ''' </summary>
    Public Class ActivityMonitor
    End Class

End Namespace
