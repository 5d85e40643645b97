''' <summary>
''' Wrapper of the report layout rpt_F100DespesasFrtSegOutDaAutomaticos.rpt, which the project's files do not hold: the callers set
''' its data, formulas and subreports through the ReportDocument members.
''' </summary>
Public Class rpt_F100DespesasFrtSegOutDaAutomaticos
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "rpt_F100DespesasFrtSegOutDaAutomaticos.rpt"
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
            Return "TorreNo.rpt_F100DespesasFrtSegOutDaAutomaticos.rpt"
        End Get
        Set(ByVal value As String)
            'Do nothing
        End Set
    End Property

End Class
