''' <summary>
''' The malote of one inbox in one month, opened from the malote dashboard (btnVisualizarMalote):
''' its documents and their delivery status, that is the deliveries screen of that inbox and month
''' (frmTORROREXMaloteEntregas, opened as from a dashboard), which holds the documents of the
''' malote (TORROREXMalote) with their deliveries (TORROREXClienteMaloteEntregas) that the
''' dashboard counts. The dashboard also hands over its SAT key, XML start date and SPK contract
''' flag, kept here with the other settings, and its process permission, which is the deliveries
''' screen's permission to close or reopen the month.
''' </summary>
Public Class frmTORROREXMaloteDocumentos
    Inherits frmTORROREXMaloteEntregas

    Public ChaveConsultaSATSefaz As String = ""
    Public DataInicioEnvioXML As String = ""
    Public Property MySettingsPermGestaoProcesso As String
        Get
            Return MySettingsPermGestaoCompetencia
        End Get
        Set(value As String)
            MySettingsPermGestaoCompetencia = value
        End Set
    End Property
    Public SPK As String = ""

End Class
