''' <summary>
''' Report class of the embedded rpt_ApuracaoICMS.rpt layout (the printed assessment of the own
''' operations, one line per E110 field): frmApuracaoICMS creates it, gives it its data source and
''' shows it in rptViewer. The project's files do not hold the layout.
''' </summary>
Public Class rpt_ApuracaoICMS
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Sub New()
        MyBase.New
    End Sub

    Public Overrides Property ResourceName() As String
        Get
            Return "rpt_ApuracaoICMS.rpt"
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
            Return "TorreNo.rpt_ApuracaoICMS.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
End Class
