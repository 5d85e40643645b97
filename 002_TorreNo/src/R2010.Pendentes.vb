''' <summary>
''' Handlers moved here verbatim from the pieces named above each one, because the screen they open
''' exists nowhere (the line above each says which). This piece stays in the left-out block; once the
''' screen builds, the handler goes back to its piece.
''' </summary>
Partial Public Class R2010

    ' mnuLogsR2010_Click, from R2010.EdicaoNotas.vb: opens a screen that exists nowhere: REINFLogs
    Private Sub mnuLogsR2010_Click(sender As Object, e As EventArgs)
        Try
            Dim REINFLogs1 As New REINFLogs
            REINFLogs1.Evento = "R2010"
            REINFLogs1.ConnectionStringCENTRALIZADOR = ConnectionStringCENTRALIZADOR
            REINFLogs1.ConnectionStringMYGASGER = ConnectionStringMYGASGER
            REINFLogs1.CaixaEntrada = CaixaEntrada
            REINFLogs1.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

End Class
