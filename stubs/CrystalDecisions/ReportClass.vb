' Stand-in for Crystal Reports' CrystalDecisions.CrystalReports.Engine.ReportClass (not the real engine):
' the base of the generated rpt* classes, which name their embedded report file.
Namespace Global.CrystalDecisions.CrystalReports.Engine

    Public Class ReportClass
        Inherits ReportDocument

        Public Sub New()
            MyBase.New()
        End Sub

        Public Overridable Property ResourceName As String

        Public Overridable Property NewGenerator As Boolean

        Public Overridable Property FullResourceName As String

    End Class

End Namespace
