' Stand-in for Crystal Reports' CrystalDecisions.Shared (not the real library): the export format,
' ExportOptions, RequestContext, the connection info collection and the table logon info that the program names.
Namespace Global.CrystalDecisions.[Shared]

    Public Enum ExportFormatType
        PortableDocFormat = 5
    End Enum

    Public Class ExportOptions
    End Class

    Public Class RequestContext
    End Class

    Public Class TableLogOnInfo
    End Class

    Public Class ConnectionInfos

        Public Sub New()
        End Sub

    End Class

End Namespace
