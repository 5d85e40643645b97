' Stand-in for Crystal Reports' CrystalDecisions.CrystalReports.Engine.ReportDefinition, Sections and
' Section (not the real engine). The generated rpt* classes read their sections by index; without the
' report file a section is made the first time its index is asked for.
Namespace Global.CrystalDecisions.CrystalReports.Engine

    Public Class ReportDefinition

        Private ReadOnly _sections As New Sections()

        Friend Sub New()
        End Sub

        Public ReadOnly Property Sections As Sections
            Get
                Return _sections
            End Get
        End Property

    End Class

    Public Class Sections

        Private ReadOnly _secoes As New List(Of Section)

        Friend Sub New()
        End Sub

        Default Public ReadOnly Property Item(ByVal index As Integer) As Section
            Get
                If index < 0 Then Throw New ArgumentOutOfRangeException("index")
                While _secoes.Count <= index
                    _secoes.Add(New Section())
                End While
                Return _secoes(index)
            End Get
        End Property

    End Class

    Public Class Section

        Friend Sub New()
        End Sub

    End Class

End Namespace
