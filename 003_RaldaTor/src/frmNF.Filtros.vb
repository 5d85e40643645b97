Partial Public Class frmNF

    ' The grid lists the notes of the filters it was read with: a new status or movement drops it
    ' until the next refresh.
    Private Sub Filtro_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbStatus.SelectedIndexChanged, cmbTipoMovimento.SelectedIndexChanged
        DataGridView1.Columns.Clear()
    End Sub

End Class
