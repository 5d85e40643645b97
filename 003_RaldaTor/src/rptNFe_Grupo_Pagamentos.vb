''' <summary>
''' Report class of the embedded rptNFe_Grupo_Pagamentos.rpt layout of the payment groups of the outgoing NF-e model 55 (frm08, report 17): the callers create it, give it its data
''' source and formulas and show it in rptViewer.
''' </summary>
Public Class rptNFe_Grupo_Pagamentos
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Sub New()
        MyBase.New
    End Sub

    Public Overrides Property ResourceName() As String
        Get
            Return "rptNFe_Grupo_Pagamentos.rpt"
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
            Return "RaldaTor.rptNFe_Grupo_Pagamentos.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
End Class
