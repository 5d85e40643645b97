' Wraps an embedded Crystal Reports layout as a typed report class with eleven section accessors,
' indexes 0 to 10. ReportClass loads the layout by the constant resource names. Each accessor
' returns the section stored at its hard-coded position. Property names do not follow index order,
' so a maintainer must go by the index, not the number in the name. Three group headers open in
' order 1, 2, 3 and their footers close in reverse, 3, 2, 1, around the section at index 5.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Imports System.ComponentModel

Public Class rpt_Diverge_Subst_Externa_COM_OBS
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            ' Short file name of the layout. The setter ignores every assignment.
            Return "rpt_Diverge_Subst_Externa_COM_OBS.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

    Public Overrides Property NewGenerator() As Boolean
        Get
            ' Always True, whatever is assigned.
            Return True
        End Get
        Set(ByVal value As Boolean)
            ' Do nothing
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            ' TorreNo-prefixed form of the same file name. Both names must agree with the embedded
            ' resource for the layout to load.
            Return "TorreNo.rpt_Diverge_Subst_Externa_COM_OBS.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Section3 is index 0, the first section, even though its name suggests otherwise. Renaming it
    ''' would not change which section it returns.
    ''' </summary>
    <Browsable(False), DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
Public ReadOnly Property Section3 As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
Public ReadOnly Property Section1 As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Section1 returns index 1, not 0, because Section3 takes the first position.
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
Public ReadOnly Property GroupHeaderSection1 As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' The group headers occupy indexes 2, 3 and 4 in numeric order, so GroupHeaderSection1
            ' is the outermost.
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
Public ReadOnly Property GroupHeaderSection2 As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
Public ReadOnly Property GroupHeaderSection3 As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' GroupHeaderSection3, at index 4, is the innermost header and comes directly before
            ' Section5.
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
Public ReadOnly Property Section5 As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Section5 sits at index 5, the centre of the nesting: three headers precede it and
            ' three footers follow.
            Return Me.ReportDefinition.Sections(5)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
Public ReadOnly Property GroupFooterSection3 As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Footers run in reverse: GroupFooterSection3 at index 6 closes the innermost group
            ' first, then 2 at index 7, then 1 at index 8.
            Return Me.ReportDefinition.Sections(6)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
Public ReadOnly Property GroupFooterSection2 As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(7)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
Public ReadOnly Property GroupFooterSection1 As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' GroupFooterSection1 at index 8 closes the outermost group, matching
            ' GroupHeaderSection1 at index 2.
            Return Me.ReportDefinition.Sections(8)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
Public ReadOnly Property Section4 As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Section4 reads index 9, directly after the last group footer.
            Return Me.ReportDefinition.Sections(9)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
Public ReadOnly Property Section2 As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Section2 reads index 10, the highest position used, making eleven sections. Adding
            ' or removing any group level in the .rpt shifts every index after that point.
            Return Me.ReportDefinition.Sections(10)
        End Get
    End Property

End Class
