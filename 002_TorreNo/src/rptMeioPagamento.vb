''' <summary>
''' Wrapper of the report layout rptMeioPagamento.rpt, which the project's files do not hold: the callers set
''' its data, formulas and subreports through the ReportDocument members.
''' </summary>
Public Class rptMeioPagamento
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "rptMeioPagamento.rpt"
        End Get
        Set(ByVal value As String)
            'Do nothing
        End Set
    End Property

    Public Overrides Property NewGenerator() As Boolean
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)
            'Do nothing
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "TorreNo.rptMeioPagamento.rpt"
        End Get
        Set(ByVal value As String)
            'Do nothing
        End Set
    End Property

End Class
