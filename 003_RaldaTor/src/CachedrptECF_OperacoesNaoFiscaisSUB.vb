' Cache wrapper for rptECF_OperacoesNaoFiscaisSUB that follows the same ICachedReport pattern as
' the other cached report classes. The policy properties return constants and drop assignments.
' CreateReport is the single place where the report object is made for the cache.
Imports System
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.ComponentModel

<ToolboxBitmapAttribute(GetType(ExportOptions), "report.bmp")> _
Public Class CachedrptECF_OperacoesNaoFiscaisSUB
    Inherits Component
    Implements ICachedReport

    Public Sub New()
        MyBase.New
    End Sub

    Public Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
        Get
            Return true
        End Get
        Set(value As Boolean)

        End Set
    End Property

    Public Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
        Get
            Return false
        End Get
        Set(value As Boolean)

        End Set
    End Property

    ''' <summary>
    ''' The timeout comes from CachedReportConstants.DEFAULT_TIMEOUT rather than a field. Changing
    ''' it for this report alone needs an override of this property.
    ''' </summary>
    Public Overridable Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut
        Get
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(value As TimeSpan)

        End Set
    End Property

    ''' <summary>
    ''' Creates a new rptECF_OperacoesNaoFiscaisSUB and shares this component's Site with it. The
    ''' object is returned without further setup.
    ''' </summary>
    Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
        Dim rptDoc As rptECF_OperacoesNaoFiscaisSUB = New rptECF_OperacoesNaoFiscaisSUB

        rptDoc.Site = Me.Site

        Return rptDoc
    End Function

    Public Overridable Function GetCustomizedCacheKey(request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        Dim key As String = Nothing

        '
        ' The key will default to what is returned from 
        ' RequestContext.BuildCompleteCacheKey() if Nothing is returned here
        ' 
        Return key
    End Function
End Class
