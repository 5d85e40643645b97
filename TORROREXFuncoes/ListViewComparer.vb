''' <summary>
''' Orders the items of a ListView by the text of one column (its sub-item), ascending or descending,
''' as the screens set it in ListViewItemSorter when a column header is clicked.
''' </summary>
Public Class ListViewComparer
    Implements IComparer

    Private ReadOnly Coluna As Integer
    Private ReadOnly Ordem As SortOrder

    Public Sub New(ByVal ColumnNumber As Integer, ByVal SortOrder As SortOrder)
        Coluna = ColumnNumber
        Ordem = SortOrder
    End Sub

    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
        Dim Resultado As Integer = String.Compare(TextoDaColuna(x), TextoDaColuna(y), StringComparison.CurrentCulture)
        Return If(Ordem = SortOrder.Descending, -Resultado, Resultado)
    End Function

    ''' <summary>The text of the column in the item; "" where the item has fewer sub-items.</summary>
    Private Function TextoDaColuna(ByVal Item As Object) As String
        Dim Linha As ListViewItem = DirectCast(Item, ListViewItem)
        If Coluna < Linha.SubItems.Count Then Return Linha.SubItems(Coluna).Text
        Return ""
    End Function

End Class
