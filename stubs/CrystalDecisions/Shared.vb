' Stand-in for Crystal Reports' CrystalDecisions.Shared (not the real library): the export format,
' ExportOptions, RequestContext and the connection info collection that the program names.
Namespace Global.CrystalDecisions.[Shared]

    Public Enum ExportFormatType
        PortableDocFormat = 5
    End Enum

    Public Class ExportOptions
    End Class

    Public Class RequestContext
    End Class

    Public Class ConnectionInfo
    End Class

    Public Class ConnectionInfos

        Private ReadOnly _conexoes As New List(Of ConnectionInfo)

        Public Sub New()
        End Sub

        Default Public ReadOnly Property Item(ByVal index As Integer) As ConnectionInfo
            Get
                Return _conexoes(index)
            End Get
        End Property

    End Class

End Namespace
