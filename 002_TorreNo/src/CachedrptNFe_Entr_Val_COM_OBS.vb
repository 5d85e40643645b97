Imports System
Imports System.ComponentModel
Imports CrystalDecisions
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared

''' <summary>
''' The "report.bmp" icon is taken from the assembly that defines ExportOptions.
''' </summary>
<ToolboxBitmapAttribute(GetType(ExportOptions), "report.bmp")> _
Public Class CachedrptNFe_Entr_Val_COM_OBS
    Inherits Component
    Implements ICachedReport
    
    Public Sub New()
        MyBase.New()
    End Sub
    
    'Indicates if the report object is cacheable.
    Public Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
        Get
            ' The empty setter makes this read-only in practice, so it is True for every
            ' instance unless overridden.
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
        ' A new report is built per call and not stored, so the caller owns and disposes it.
        Dim RptDoc As rptNFe_Entr_Val_COM_OBS = New rptNFe_Entr_Val_COM_OBS()
        ' This forwards the component's site, which is Nothing if the component sits in no
        ' container.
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
        ' The request parameter goes unused, and the key is Nothing every time.
        Return key
    End Function
End Class
