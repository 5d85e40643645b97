' Exposes the rpt_CIAP_Totais report as a Crystal Reports cached report source component. The
' cache calls CreateReport for a new document, and reads the fixed getters to learn that caching
' is allowed, database logon is not shared, and entries expire after the library's default
' timeout.
Option Strict On
Option Explicit On


<Global.System.Drawing.ToolboxBitmapAttribute(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")>  _
Public Class Cachedrpt_CIAP_Totais
    Inherits System.ComponentModel.Component
    Implements CrystalDecisions.ReportSource.ICachedReport
    
    Public Sub New()
        MyBase.New()
    End Sub
    
    ''' <summary>
    ''' The Set accessors on this and the next two properties have no body, so writes are ignored
    ''' and the getters stay constant.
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
        Dim rpt As rpt_CIAP_Totais = New rpt_CIAP_Totais
        ' The report takes this component's Site, so a document created from a sited component
        ' lands in the same container.
        rpt.Site = Me.Site
        Return rpt
    End Function

    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        ' Because the key stays Nothing, no custom key is derived from the request.
        Dim key As String = Nothing
        
        Return key
    End Function
End Class
