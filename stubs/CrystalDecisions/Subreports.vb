' Stand-in for Crystal Reports' CrystalDecisions.CrystalReports.Engine.Subreports and SummaryInfo (not
' the real engine). A sub-report is a ReportDocument of its own, made the first time its name is asked for.
Namespace Global.CrystalDecisions.CrystalReports.Engine

    Public Class Subreports

        Private ReadOnly _subrelatorios As New List(Of ReportDocument)

        Friend Sub New()
        End Sub

        Default Public ReadOnly Property Item(ByVal subreportName As String) As ReportDocument
            Get
                For Each subrelatorio As ReportDocument In _subrelatorios
                    If String.Equals(subrelatorio.Nome, subreportName, StringComparison.OrdinalIgnoreCase) Then Return subrelatorio
                Next
                Dim novo As New ReportDocument(subreportName)
                _subrelatorios.Add(novo)
                Return novo
            End Get
        End Property

        Friend ReadOnly Property Todos As List(Of ReportDocument)
            Get
                Return _subrelatorios
            End Get
        End Property

    End Class

    Public Class SummaryInfo

        Friend Sub New()
        End Sub

        Public Property ReportComments As String = ""

    End Class

End Namespace
