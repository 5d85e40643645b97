''' <summary>
''' The functions class of the shared library; its members stand in partial files by area.
''' </summary>
Partial Public Class TORROREXMonitorFuncoes
End Class
