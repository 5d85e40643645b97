Option Strict On
Option Explicit On

''' <summary>
''' Report class of the embedded rpt_Diverge_ItensNF_Devolucao_ST_COM_OBS.rpt layout: the callers create it, give it its
''' data source and show it in rptViewer.
''' </summary>
Public Class rpt_Diverge_ItensNF_Devolucao_ST_COM_OBS
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Sub New()
        MyBase.New
    End Sub

    Public Overrides Property ResourceName() As String
        Get
            Return "rpt_Diverge_ItensNF_Devolucao_ST_COM_OBS.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property

    Public Overrides Property NewGenerator() As Boolean
        Get
            Return true
        End Get
        Set
            'Do nothing
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "TorreNo.rpt_Diverge_ItensNF_Devolucao_ST_COM_OBS.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
End Class
