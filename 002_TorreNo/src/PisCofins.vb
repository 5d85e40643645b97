''' <summary>
''' The PIS/COFINS assessment of the SPED base the screen works in (TSPED "S": the TSPED base of
''' the inbox). The adjustments screen (frmRFDM220M620) creates it as it loads.
''' </summary>
Public Class PisCofins

    Public ReadOnly TSPED As String

    Public Sub New(ByVal TSPED As String)
        Me.TSPED = If(TSPED, "")
    End Sub

End Class
