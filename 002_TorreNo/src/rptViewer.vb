' Displays a caller-supplied report in a Crystal Reports viewer with refresh enabled and the close
' and group-tree buttons hidden.
Imports CrystalDecisions.ReportSource
Public Class rptViewer

    Public rptDocument As Object

    Private Sub CrystalReportViewer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CrystalReportViewer1.Load
        CrystalReportViewer1.ShowRefreshButton = True
        CrystalReportViewer1.ShowCloseButton = False
        CrystalReportViewer1.ShowGroupTreeButton = False


        ' Set rptDocument before the viewer loads, because this handler is the only place it is
        ' handed to the viewer.
        CrystalReportViewer1.ReportSource = rptDocument

    End Sub

    
End Class
