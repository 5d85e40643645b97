' Wraps rpt_CreditoOutorgado_Entrada so the Crystal Reports cache can treat it as a cached report.
' CreateReport constructs a new instance each time, and the fixed property values declare it
' cacheable, give it its own database logon, and tie its lifetime to the library's default
' timeout.
Option Strict On
Option Explicit On


<Global.System.Drawing.ToolboxBitmapAttribute(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")>  _
Public Class Cachedrpt_CreditoOutorgado_Entrada
    Inherits System.ComponentModel.Component
    Implements CrystalDecisions.ReportSource.ICachedReport
    
    Public Sub New()
        MyBase.New()
    End Sub
    
    ''' <summary>
    ''' Writing to this or the next two properties does nothing, since each Set block is empty and
    ''' the Get always returns the same value.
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
        Dim rpt As rpt_CreditoOutorgado_Entrada = New rpt_CreditoOutorgado_Entrada
        ' Copying the Site places the report under this component's container; it stays Nothing
        ' when the component has not been sited.
        rpt.Site = Me.Site
        Return rpt
    End Function

    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        ' With the key left as Nothing, the request adds nothing to the cache key.
        Dim key As String = Nothing
        
        Return key
    End Function
End Class
