Imports System
Imports System.ComponentModel
Imports CrystalDecisions
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared

''' <summary>
''' The bitmap resource is looked up in the assembly of ExportOptions rather than in this one.
''' </summary>
<ToolboxBitmapAttribute(GetType(ExportOptions), "report.bmp")> _
Public Class CachedrptECF_MapaResumo
    Inherits Component
    Implements ICachedReport
    
    Public Sub New()
        MyBase.New()
    End Sub
    
    'Indicates if the report object is cacheable.
    Public Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
        Get
            ' This is always True. Assignments hit an empty setter and are dropped.
            Return true
        End Get
        Set
        End Set
    End Property
    
    'Indicates if the ReportSource object is shared across users
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
        Get
            Return false
        End Get
        Set
        End Set
    End Property
    
    'Indicates the length of time the report should be cached
    Public Overridable Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut
        Get
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set
        End Set
    End Property
    
    Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
        ' No instance is reused or stored here, so each call yields an independent report the
        ' caller must dispose.
        Dim RptDoc As rptECF_MapaResumo = New rptECF_MapaResumo()
        ' The report shares this component's site, which is Nothing unless the component was
        ' added to a container.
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
        ' The request is ignored, and the result is Nothing on every call.
        Return key
    End Function
End Class
