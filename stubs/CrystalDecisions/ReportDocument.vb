' Stand-in for Crystal Reports' CrystalDecisions.CrystalReports.Engine.ReportDocument (not the real engine).
Namespace Global.CrystalDecisions.CrystalReports.Engine

    Public Class ReportDocument
        Inherits System.ComponentModel.Component
    End Class

End Namespace
