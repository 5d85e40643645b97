' Typed wrapper for an embedded .rpt resource. The ResourceName, FullResourceName and NewGenerator
' overrides return constants, and five read-only accessors give direct access to the definition's
' sections. The layout has no group sections, and the property names follow index order from
' Section1 at index 0 to Section5 at index 4.
Imports System
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.ComponentModel

Public Class rptECFProcotolo_
    Inherits ReportClass

    Public Sub New()
        MyBase.New
    End Sub

    Public Overrides Property ResourceName() As String
        Get
            ' File name as embedded, with a space before .rpt. It must agree with the file part of
            ' FullResourceName below.
            Return "rptECFProcotolo .rpt" '"rptECFProcotolo .rpt"
        End Get
        Set
            ' Do nothing
        End Set
    End Property

    Public Overrides Property NewGenerator() As Boolean
        Get
            Return true
        End Get
        Set
            ' Do nothing
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            ' RaldaTor-prefixed manifest name used to find the embedded report. Any rename of the
            ' .rpt file has to be reflected here.
            Return "RaldaTor.rptECFProcotolo .rpt"
        End Get
        Set
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Browsable(false) and the Hidden serialization setting keep these accessors out of the
    ''' property grid and out of designer-generated code. Each accessor maps its name to a fixed
    ''' position in ReportDefinition.Sections.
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
    Public ReadOnly Property Section3() As Section
        Get
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property

    <Browsable(false),  _
     DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section4() As Section
        Get
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property

    <Browsable(false),  _
     DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section5() As Section
        Get
            ' Last accessor, at index 4. It relies on the loaded definition having at least five
            ' sections.
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property
End Class
