' Supplies new report objects of one class to the Crystal Reports cache. It keeps caching enabled,
' does not share database logon details, and uses the default timeout. Writes to its properties
' have no effect.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System
Imports System.ComponentModel


<ToolboxBitmapAttribute(GetType(ExportOptions), "report.bmp")> _
Public Class Cachedrpt_Diverge_NFC_Escrituracao_vs_Cadastro
    Inherits Component
    Implements ICachedReport

    Public Sub New()
        MyBase.New
    End Sub

    ''' <summary>
    ''' Returns true in every case; the setter does not store its value.
    ''' </summary>
    Public Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
        Get
            Return true
        End Get
        Set(ByVal value As Boolean)
            ' Do nothing
        End Set
    End Property

    Public Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
        Get
            ' Logon details are never shared, because this always returns False.
            Return false
        End Get
        Set(ByVal value As Boolean)
            ' Do nothing
        End Set
    End Property

    Public Overridable Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut
        Get
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal value As TimeSpan)
            ' Do nothing
        End Set
    End Property

    Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
        ' The report is created fresh on every call, so callers never share an instance through
        ' this method.
        Dim rpt As rpt_Diverge_NFC_Escrituracao_vs_Cadastro = New rpt_Diverge_NFC_Escrituracao_vs_Cadastro
        rpt.Site = Me.Site
        Return rpt
    End Function

    ''' <summary>
    ''' The request is not read, and the method returns Nothing each time.
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        Dim key As String = Nothing
        Return key
    End Function
End Class
