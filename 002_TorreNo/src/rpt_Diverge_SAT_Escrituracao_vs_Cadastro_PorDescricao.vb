' Provides typed access to an embedded Crystal Reports layout. Loading is left to ReportClass,
' which uses the constant resource names below. Section accessors hand back entries of
' ReportDefinition.Sections by fixed index. Since the setters do nothing, callers cannot swap the
' layout by assigning these properties.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Imports System.ComponentModel

Public Class rpt_Diverge_SAT_Escrituracao_vs_Cadastro_PorDescricao
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            ' Short resource name of the layout. Assignments to it are discarded.
            Return "rpt_Diverge_SAT_Escrituracao_vs_Cadastro_PorDescricao.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

    Public Overrides Property NewGenerator() As Boolean
        Get
            ' Fixed at True regardless of what is assigned.
            Return True
        End Get
        Set(ByVal value As Boolean)
            ' Do nothing
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            ' Fully qualified form of the same file name, prefixed with TorreNo. It has to stay in
            ' step with ResourceName and with how the .rpt is embedded.
            Return "TorreNo.rpt_Diverge_SAT_Escrituracao_vs_Cadastro_PorDescricao.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Each section accessor carries the same attributes, so it stays out of property grids and is
    ''' not serialized by the designer.
    ''' </summary>
    <Browsable(False), DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
Public ReadOnly Property Section1 As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Positions are zero-based: Section1 is index 0 and Section2 is index 1. Moving
            ' sections in the .rpt changes what every accessor here returns.
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
Public ReadOnly Property Section2 As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
Public ReadOnly Property GroupHeaderSection1 As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Single grouping level: the header at index 2 and the footer at index 4 enclose
            ' Section3 at index 3.
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
Public ReadOnly Property Section3 As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
Public ReadOnly Property GroupFooterSection1 As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
Public ReadOnly Property Section4 As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(5)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
Public ReadOnly Property Section5 As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Index 6 is the highest position read by this class. Section5 therefore corresponds
            ' to the seventh section of the layout.
            Return Me.ReportDefinition.Sections(6)
        End Get
    End Property

End Class
