' Strongly typed wrapper around an embedded Crystal Reports definition. The base ReportClass works
' from FullResourceName, and the read-only section properties return parts of the loaded
' definition by position. Each override returns a constant and ignores assignment, so the wrapper
' is tied to one resource. CachedrptCuponsComCPF_.CreateReport constructs this type for the cache.
Imports System
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.ComponentModel

Public Class rptCuponsComCPF_
    Inherits ReportClass

    Public Sub New()
        MyBase.New
    End Sub

    Public Overrides Property ResourceName() As String
        Get
            ' Bare file name of the embedded report. It has a space before .rpt where the class
            ' name has a trailing underscore, and it matches the file part of FullResourceName.
            Return "rptCuponsComCPF .rpt" '"rptCuponsComCPF .rpt"
        End Get
        Set
            ' Do nothing
        End Set
    End Property

    Public Overrides Property NewGenerator() As Boolean
        Get
            ' Fixed at true. The empty setter ignores assignments.
            Return true
        End Get
        Set
            ' Do nothing
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            ' Manifest resource name: the RaldaTor prefix plus the file name, space included.
            ' Renaming or moving the .rpt means updating this string.
            Return "RaldaTor.rptCuponsComCPF .rpt"
        End Get
        Set
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Each accessor returns ReportDefinition.Sections at a hard-coded index. Browsable(false)
    ''' hides it from the property grid, and the Hidden setting keeps the designer from serializing
    ''' it. The index, not the property name, decides which section is returned.
    ''' </summary>
    <Browsable(false),  _
     DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section1() As Section
        Get
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property

    <Browsable(false),  _
     DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section2() As Section
        Get
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property

    <Browsable(false),  _
     DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property GroupHeaderSection1() As Section
        Get
            ' GroupHeaderSection1 sits at index 2 and its footer at index 4, around Section3 at
            ' index 3. The group's sections therefore bracket one section in the middle.
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property

    <Browsable(false),  _
     DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section3() As Section
        Get
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property

    <Browsable(false),  _
     DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property GroupFooterSection1() As Section
        Get
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property

    <Browsable(false),  _
     DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section4() As Section
        Get
            Return Me.ReportDefinition.Sections(5)
        End Get
    End Property

    <Browsable(false),  _
     DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section5() As Section
        Get
            ' Index 6 is the highest used, so this accessor assumes the loaded definition has at
            ' least seven sections.
            Return Me.ReportDefinition.Sections(6)
        End Get
    End Property
End Class
