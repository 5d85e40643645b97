''' <summary>
''' Report class of the embedded rptCen11.rpt layout of the ECF summary map (GeracaoRelatorios): the callers create it, give it its data
''' source and formulas and show it in rptViewer.
''' </summary>
Public Class rptCen11
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Sub New()
        MyBase.New
    End Sub

    Public Overrides Property ResourceName() As String
        Get
            Return "rptCen11.rpt"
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
            Return "RaldaTor.rptCen11.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
End Class
