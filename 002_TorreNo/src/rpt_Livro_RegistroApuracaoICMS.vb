''' <summary>
''' Report class of the embedded rpt_Livro_RegistroApuracaoICMS.rpt layout (the Registro de Apuração
''' do ICMS book, model P9): frmLivrosFiscais creates it, gives it its data source and shows it in
''' rptViewer. The project's files do not hold the layout.
''' </summary>
Public Class rpt_Livro_RegistroApuracaoICMS
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Sub New()
        MyBase.New
    End Sub

    Public Overrides Property ResourceName() As String
        Get
            Return "rpt_Livro_RegistroApuracaoICMS.rpt"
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
            Return "TorreNo.rpt_Livro_RegistroApuracaoICMS.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
End Class
