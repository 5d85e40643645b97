''' <summary>
''' The malote of one inbox in one month, opened from the malote dashboard (btnVisualizarMalote):
''' its documents and their delivery status, that is the deliveries screen of that inbox and month
''' (frmTORROREXMaloteEntregas, opened as from a dashboard), which holds the documents of the
''' malote (TORROREXMalote) with their deliveries (TORROREXClienteMaloteEntregas) that the
''' dashboard counts. The dashboard also hands over its SAT key, XML start date, process
''' permission and SPK contract flag, kept here with the other settings.
''' </summary>
Public Class frmTORROREXMaloteDocumentos
    Inherits frmTORROREXMaloteEntregas

    Public ChaveConsultaSATSefaz As String = ""
    Public DataInicioEnvioXML As String = ""
    Public MySettingsPermGestaoProcesso As String = ""
    Public SPK As String = ""

End Class
