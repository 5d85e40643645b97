' Left out of the build: opens screens that exist nowhere (frmMatrizExplorarReferenciais).
' Moved here whole from the class's other files; the menu items / buttons stay, unjoined.
Partial Public Class frmManutencaoReferenciaisEAN

    Private Sub btnExplorarReferenciais_Click(sender As Object, e As System.EventArgs) Handles btnExplorarReferenciais.Click
        If dgvDicas.Rows.Count = 0 Then
            Exit Sub
        End If

        Dim tela As New frmMatrizExplorarReferenciais

        ' The explorer gets only the first 8 characters of the referential code.
        tela.FiltroNCM = Mid(dgvDicas.CurrentRow.Cells("ProdutoReferencialSPED").Value.ToString.Trim, 1, 8)

        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()

        tela.ShowDialog()
    End Sub
End Class
