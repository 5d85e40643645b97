Partial Public Class frmNFCom

    ' The grid and the note shown belong to the filters they were read with: a new status or
    ' movement drops them until the next refresh.
    Private Sub Filtro_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbStatusFiltro.SelectedIndexChanged, cmbTipoMovimentoFiltro.SelectedIndexChanged
        DataGridView1.Columns.Clear()
        LimpaTela(sender, e)
    End Sub

End Class
