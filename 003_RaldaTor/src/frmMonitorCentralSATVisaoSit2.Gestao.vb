Partial Public Class frmMonitorCentralSATVisaoSit2

    ''' <summary>
    ''' The shortcut of the options menu: opens the key-management tab on the filter of the SAT
    ''' coupons not found at the SEFAZ whose keys are to be informed.
    ''' </summary>
    Private Sub mnuAtalhoInexistente_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAtalhoInexistente.Click
        If TabControl1.TabPages.IndexOf(tabGestao) = -1 Then Exit Sub
        TabControl1.SelectedTab = tabGestao
        cmbFiltro.SelectedIndex = cmbFiltro.FindStringExact("4-Inexistente Sefaz - Para Informar Chave")
    End Sub

    ''' <summary>A value the column does not take shows on the row instead of stopping the screen.</summary>
    Private Sub DataGridView2_DataError(ByVal sender As Object, ByVal e As DataGridViewDataErrorEventArgs) Handles DataGridView2.DataError
        e.ThrowException = False
        If e.RowIndex >= 0 Then DataGridView2.Rows(e.RowIndex).ErrorText = "Valor Não Permitido em " & DataGridView2.Columns(e.ColumnIndex).HeaderText
    End Sub

    Private Sub DataGridView2_CellEndEdit(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DataGridView2.CellEndEdit
        DataGridView2.Rows(e.RowIndex).ErrorText = ""
    End Sub

End Class
