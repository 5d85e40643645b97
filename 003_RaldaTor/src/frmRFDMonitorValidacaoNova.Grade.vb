Partial Public Class frmRFDMonitorValidacaoNova

    ''' <summary>A conversion factor typed in the items grid must be a number.</summary>
    Private Sub DataGridItens_CellValidating(ByVal sender As Object, ByVal e As DataGridViewCellValidatingEventArgs) Handles DataGridItens.CellValidating
        If DataGridItens.Columns(e.ColumnIndex).Name <> "FatorConvEstoque" Then Exit Sub
        Dim Digitado As String = If(e.FormattedValue, "").ToString.Trim
        DataGridItens.Rows(e.RowIndex).ErrorText = ""
        If Digitado <> "" AndAlso Not IsNumeric(Digitado) Then
            DataGridItens.Rows(e.RowIndex).ErrorText = "Fator de Conversão Inválido"
            e.Cancel = True
        End If
    End Sub

    ''' <summary>A value the item's column does not take shows on the row instead of stopping the screen.</summary>
    Private Sub DataGridItens_DataError(ByVal sender As Object, ByVal e As DataGridViewDataErrorEventArgs) Handles DataGridItens.DataError
        e.ThrowException = False
        If e.RowIndex >= 0 Then DataGridItens.Rows(e.RowIndex).ErrorText = "Valor Não Permitido em " & DataGridItens.Columns(e.ColumnIndex).HeaderText
    End Sub

    ''' <summary>The error a typed value left on the row goes once the edit ends with a value taken.</summary>
    Private Sub DataGridItens_CellEndEdit(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DataGridItens.CellEndEdit
        DataGridItens.Rows(e.RowIndex).ErrorText = ""
    End Sub

End Class
