' Provides a typed Crystal Reports class for one embedded layout, plus a component that supplies
' new copies of it to a report cache. rpt_SN_ReceitaBrutaAcumulada fixes the resource names and
' maps seven layout sections, including one group header and one group footer, to properties by
' their position. Cachedrpt_SN_ReceitaBrutaAcumulada implements ICachedReport: it reports constant
' cache settings, and its CreateReport builds a new report that inherits the component's Site.
' Every setter in the file discards its value, so assignments never change what is read back.
Imports System.ComponentModel

Public Class rpt_SN_ReceitaBrutaAcumulada
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    ''' <summary>
    ''' Short file name of the layout. Writes are ignored, so reads always return this value.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "rpt_SN_ReceitaBrutaAcumulada.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Always True; any assignment is discarded.
    ''' </summary>
    Public Overrides Property NewGenerator() As Boolean
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' The layout is looked up under this name, which joins the TorreNo namespace to the file
    ''' name. Keep it in step with how the .rpt is embedded.
    ''' </summary>
    Public Overrides Property FullResourceName() As String
        Get
            Return "TorreNo.rpt_SN_ReceitaBrutaAcumulada.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Each section accessor returns a hard-coded position, from 0 to 6, in
    ''' ReportDefinition.Sections. That order must match the section order of the layout.
    ''' </summary>
    <Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return ReportDefinition.Sections(0)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return ReportDefinition.Sections(1)
        End Get
    End Property

    ''' <summary>
    ''' The group header is at index 2 and its footer is at index 4, with Section3 between them at
    ''' index 3. If a group is added in the layout, these indices and the later ones shift.
    ''' </summary>
    <Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property GroupHeaderSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return ReportDefinition.Sections(2)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return ReportDefinition.Sections(3)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property GroupFooterSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return ReportDefinition.Sections(4)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return ReportDefinition.Sections(5)
        End Get
    End Property

    ''' <summary>
    ''' Section5 reads index 6, the highest used here. The layout therefore needs seven sections for
    ''' all of these properties to work.
    ''' </summary>
    <Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return ReportDefinition.Sections(6)
        End Get
    End Property

End Class

''' <summary>
''' A component the report cache uses to build rpt_SN_ReceitaBrutaAcumulada. Its settings are
''' constants, because every setter ignores its value.
''' </summary>
<ToolboxBitmapAttribute(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class Cachedrpt_SN_ReceitaBrutaAcumulada
    Inherits Component
    Implements CrystalDecisions.ReportSource.ICachedReport

    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set(ByVal Value As Boolean)
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Always False; assignments have no effect.
    ''' </summary>
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set(ByVal Value As Boolean)
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' The library's default timeout constant; setting it does nothing.
    ''' </summary>
    Public Overridable Property CacheTimeOut() As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            Return CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal Value As TimeSpan)
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Builds a separate report on every call. The new report takes this component's Site, which is
    ''' Nothing when the component is not sited.
    ''' </summary>
    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim rptDoc As rpt_SN_ReceitaBrutaAcumulada = New rpt_SN_ReceitaBrutaAcumulada
        rptDoc.Site = Site

        Return rptDoc
    End Function

    ''' <summary>
    ''' The request argument is not used. Returning Nothing means no custom cache key is supplied
    ''' for any request.
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        Dim key As String = Nothing

        Return key
    End Function

End Class
