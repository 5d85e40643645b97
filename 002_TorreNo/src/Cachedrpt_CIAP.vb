' Exposes the rpt_CIAP report as a component that Crystal Reports can cache as a report source.
' CreateReport builds a fresh document on each call, while fixed getters say the result may be
' cached, shares no database logon, and expires after the library's default timeout.
Option Strict On
Option Explicit On


<Global.System.Drawing.ToolboxBitmapAttribute(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")>  _
Public Class Cachedrpt_CIAP
    Inherits System.ComponentModel.Component
    Implements CrystalDecisions.ReportSource.ICachedReport
    
    Public Sub New()
        MyBase.New()
    End Sub
    
    ''' <summary>
    ''' The Set blocks here and below are empty, so any assigned value is dropped and each getter
    ''' keeps returning its fixed answer.
    ''' </summary>
    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            Return true
        End Get
        Set
        End Set
    End Property
    
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            Return false
        End Get
        Set
        End Set
    End Property

    Public Overridable Property CacheTimeOut() As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            Return CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set
        End Set
    End Property
    
    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim rpt As rpt_CIAP = New rpt_CIAP
        ' The new document gets this component's container site, which stays Nothing unless a
        ' container has sited the component.
        rpt.Site = Me.Site
        Return rpt
    End Function

    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        ' Returning Nothing adds no request-specific part to the cache key.
        Dim key As String = Nothing
        
        Return key
    End Function
End Class
