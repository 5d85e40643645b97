Imports System
Imports System.ComponentModel
Imports CrystalDecisions
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared

<ToolboxBitmapAttribute(GetType(ExportOptions), "report.bmp")> _
Public Class CachedrptNFe_Entr_Val_Simpl_COM_OBS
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
            ' The empty setter silently drops assignments, so this is always False for this
            ' class.
            Return false
        End Get
        Set
        End Set
    End Property
    
    'Indicates the length of time the report should be cached
    Public Overridable Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut
        Get
            ' The timeout is the same shared constant the other wrappers use and cannot be set
            ' per instance.
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set
        End Set
    End Property
    
    Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
        ' No instance is cached inside the wrapper. Each call returns a separate report for
        ' the caller to dispose.
        Dim RptDoc As rptNFe_Entr_Val_Simpl_COM_OBS = New rptNFe_Entr_Val_Simpl_COM_OBS()
        ' The component's site, which may be Nothing when unsited, is handed to the report.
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
        ' This is always Nothing, because nothing from the request contributes to the key.
        Return key
    End Function
End Class
