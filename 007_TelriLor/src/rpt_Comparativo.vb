' The report class of rpt_Comparativo.rpt (the comparison of the client's register with the
' revised one), in the shape of the generated report classes; the .rpt layout is not in the
' first commit, and the Crystal engine is the stand-in in stubs/CrystalDecisions.
Public Class rpt_Comparativo
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Sub New()
        MyBase.New()
    End Sub

    Public Overrides Property ResourceName() As String
        Get
            Return "rpt_Comparativo.rpt"
        End Get
        Set(value As String)
        End Set
    End Property

    Public Overrides Property NewGenerator() As Boolean
        Get
            Return True
        End Get
        Set(value As Boolean)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "TelriLor.rpt_Comparativo.rpt"
        End Get
        Set(value As String)
        End Set
    End Property
End Class
