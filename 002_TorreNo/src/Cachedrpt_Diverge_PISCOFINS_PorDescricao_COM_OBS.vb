Imports System.ComponentModel
<ToolboxBitmap(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class Cachedrpt_Diverge_PISCOFINS_PorDescricao_COM_OBS
    Inherits Component
    Implements CrystalDecisions.ReportSource.ICachedReport

#Region "ICachedReport Members"

    ' Gets a value indicating whether the report should be cached.
    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            ' The setter ignores its value, so this wrapper is always cacheable unless a subclass
            ' overrides the property.
            Return True
        End Get
        Set(ByVal Value As Boolean)
            ' Do nothing
        End Set
    End Property

    ' Gets a value indicating whether the report should be shared across
    ' users.
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            ' Assignments have no effect; this stays False unless overridden.
            Return False
        End Get
        Set(ByVal Value As Boolean)
            ' Do nothing
        End Set
    End Property

    ' Gets the time after which the cached report expires.
    Public Overridable Property CacheTimeOut() As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            ' Assignments are ignored; only an override can change the timeout.
            Return CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal Value As TimeSpan)
            ' Do nothing
        End Set
    End Property

    ' This method creates a new instance of a strongly-typed report 
    '  ready to be loaded with data to be reported on.
    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim myReport As New rpt_Diverge_PISCOFINS_PorDescricao_COM_OBS
        ' Passing the component's Site lets the report resolve services from the same container;
        ' Site is Nothing when the wrapper is not sited.
        myReport.Site = Site
        Return myReport
    End Function

    ' This method returns a key used to version the cached report.
    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        ' The default key is null.
        Dim key As String = Nothing

        ' The request is never read, so every request yields the same key.
        Return key
    End Function

#End Region

End Class
