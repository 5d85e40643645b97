Imports System
Imports System.ComponentModel
Imports CrystalDecisions
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared

<ToolboxBitmapAttribute(GetType(ExportOptions), "report.bmp")> _
Public Class CachedrptECF_Faturamento
    Inherits Component
    Implements ICachedReport
    
    Public Sub New()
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
            ' The empty setter discards assignments, so this stays False for every instance
            ' unless a subclass overrides it.
            Return false
        End Get
        Set
        End Set
    End Property
    
    'Indicates the length of time the report should be cached
    Public Overridable Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut
        Get
            ' This is the same shared constant as the other report wrappers. Because the
            ' setter is empty, a different timeout needs an override.
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set
        End Set
    End Property
    
    Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
        ' A fresh report instance is made per call. This wrapper holds no reference to it, so
        ' the caller disposes it.
        Dim RptDoc As rptECF_Faturamento = New rptECF_Faturamento()
        ' This passes the component's site through. When the component is not in a container,
        ' both sites are Nothing.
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
        ' This is always Nothing, whatever the request holds, because the request parameter is
        ' unused.
        Return key
    End Function
End Class
