''' <summary>
''' Report class of the embedded rptConsultaCadastroEmitente .rpt layout for the issuer registration lookups (frmMonitorCentralConsultEmitente prints it): the callers create it, give it its data
''' source and show or export it.
''' </summary>
Public Class rptConsultaCadastroEmitente_
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Sub New()
        MyBase.New
    End Sub

    Public Overrides Property ResourceName() As String
        Get
            Return "rptConsultaCadastroEmitente .rpt"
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
            Return "RaldaTor.rptConsultaCadastroEmitente .rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
End Class
