Imports System
Imports System.ComponentModel
Imports CrystalDecisions
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared

<ToolboxBitmapAttribute(GetType(ExportOptions), "report.bmp")> _
Public Class CachedrptECF_MapaResumo_RJ_Novo2
    Inherits Component
    Implements ICachedReport
    
    Public Sub New()
        ' Only the base constructor runs, because the class has no fields to set up.
        MyBase.New()
    End Sub
    
    'Indicates if the report object is cacheable.
    Public Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
        Get
            Return true
        End Get
        Set
        End Set
    End Property
    
    'Indicates if the ReportSource object is shared across users
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
        Get
            ' This is always False. The setter body is empty, so changing it takes an override
            ' rather than an assignment.
            Return false
        End Get
        Set
        End Set
    End Property
    
    'Indicates the length of time the report should be cached
    Public Overridable Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut
        Get
            ' This is shared with every wrapper here, and the empty setter discards any
            ' assignment.
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set
        End Set
    End Property
    
    Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
        ' Each call creates a new report that this wrapper does not keep, leaving disposal to
        ' the caller.
        Dim RptDoc As rptECF_MapaResumo_RJ_Novo2 = New rptECF_MapaResumo_RJ_Novo2()
        ' This copies the component's site, which is Nothing when the component has not been
        ' sited.
        RptDoc.Site = Site
        
        Return RptDoc
    End Function
    
    Public Overridable Function GetCustomizedCacheKey(request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        'The key for caching is based on all the infomation in the when a 
        'report is requested. Therefore if semantic information is used 
        'for a parameter you should override that in this function.
        'e.g. AvgSalary for CustID 2 is the same value each time it is requested
        '     but is stored with a different value for CustID in the request
        '     object. So for this report we would want to override the
        '     Parameter fields to ignore the actual ID passed in and just 
        '     use the semantic value. 
        'The default is to just use the standard keying which is just based on
        'the standard request information without overriding.
        Dim key As String = Nothing
        ' Nothing is returned for any request, because the parameter is never read.
        Return key
    End Function
End Class
