''' <summary>
''' Report class of the embedded rpt_NF_Manuais.rpt layout of the list of hand-typed notes (frm08, report 15): the callers create it, give it its data
''' source and formulas and show it in rptViewer.
''' </summary>
Public Class rpt_NF_Manuais
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Sub New()
        MyBase.New
    End Sub

    Public Overrides Property ResourceName() As String
        Get
            Return "rpt_NF_Manuais.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property

    Public Overrides Property NewGenerator() As Boolean
        Get
            Return True
        End Get
        Set
            'Do nothing
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "RaldaTor.rpt_NF_Manuais.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
End Class
