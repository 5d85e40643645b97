' Left out of the build: opens screens that exist nowhere (frmMatrizExplorarReferenciais).
' Moved here whole from the class's other files; the menu items / buttons stay, unjoined.
Partial Public Class frmManutencaoReferenciaisEAN2

    Private Sub btnExplorarReferenciais_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExplorarReferenciais.Click
        Dim FormMatrizExplorarReferenciais As frmMatrizExplorarReferenciais

        If Me.dgvUF.SelectedRows.Count = 0 Then
            Exit Sub
        End If

        FormMatrizExplorarReferenciais = New frmMatrizExplorarReferenciais()
        ' The first 8 characters of the reference code are passed as the NCM filter.
        FormMatrizExplorarReferenciais.FiltroNCM = Mid(Me.dgvUF.CurrentRow.Cells("ProdutoReferencialSPED").Value.ToString.Trim, 1, 8)
        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()
        FormMatrizExplorarReferenciais.ShowDialog()
    End Sub
End Class
