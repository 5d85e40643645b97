Partial Public Class frmCTE

    ''' <summary>
    ''' Shows the XML of the CT-e clicked in the grid, read from the XML archive (CTEXML) by its access
    ''' key, in the browser screen of the library, as frmNF shows the NF-e's.
    ''' </summary>
    Private Sub btnVisualizarXMLNFE_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnVisualizarXMLNFE.Click

        If txtChaveAcessoCTE.Text.Trim.Length = 0 Then
            MsgBox("Selecione na Grid um CT-e com XML", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        Dim oleDBConn As New OleDb.OleDbConnection(My.Settings.ConnectionStringDB)
        Dim OleDBCmd As New OleDb.OleDbCommand
        Dim XML As String = ""

        Try
            Me.Cursor = Cursors.WaitCursor
            OleDBCmd.Connection = oleDBConn
            If oleDBConn.State = ConnectionState.Closed Then oleDBConn.Open()
            Funcoes.ARCHIVE_XMLCTE(OleDBCmd, txtChaveAcessoCTE.Text.Trim, XML)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        Finally
            If oleDBConn.State = ConnectionState.Open Then oleDBConn.Close()
            Me.Cursor = Cursors.Default
        End Try

        txtConteudoXML.Text = XML
        If XML.Trim.Length = 0 Then
            MsgBox("XML Não Localizado", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        Dim Arquivo As String = IO.Path.Combine(IO.Path.GetTempPath(), txtChaveAcessoCTE.Text.Trim & "-cte.xml")
        IO.File.WriteAllText(Arquivo, XML, System.Text.Encoding.UTF8)
        Dim formBrowseXML As New TORROREXFuncoes.frmTORROREXBrowseIE
        formBrowseXML.NomeArquivoVisualizar = Arquivo
        formBrowseXML.ShowDialog()

    End Sub

End Class
