''' <summary>
''' Sorts a list view by the clicked column, the other way round on a second click
''' </summary>
Public Class ColumnSorter
    Implements IComparer

    Private ReadOnly _column As Integer
    Private ReadOnly _order As SortOrder

    Private Sub New(ByVal column As Integer, ByVal order As SortOrder)
        _column = column
        _order = order
    End Sub

    Public Shared Sub SortMyColumns(ByVal list As ListView, ByVal e As ColumnClickEventArgs)
        Dim current As ColumnSorter = TryCast(list.ListViewItemSorter, ColumnSorter)
        Dim order As SortOrder = SortOrder.Ascending
        ' Only a second click on the same column while it sorts ascending flips it to descending;
        ' any other click, including a third on that column, sorts ascending again.
        If current IsNot Nothing AndAlso current._column = e.Column AndAlso current._order = SortOrder.Ascending Then
            order = SortOrder.Descending
        End If
        ' Each click installs a fresh sorter, and Sort then reorders the items through Compare.
        list.ListViewItemSorter = New ColumnSorter(e.Column, order)
        list.Sort()
    End Sub

    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
        ' The cell texts are compared as text, ignoring case, so "10" sorts before "9".
        Dim result As Integer = String.Compare(CellText(x), CellText(y), StringComparison.CurrentCultureIgnoreCase)
        Return If(_order = SortOrder.Descending, -result, result)
    End Function

    Private Function CellText(ByVal item As Object) As String
        Dim row As ListViewItem = CType(item, ListViewItem)
        ' A row with fewer sub-items than the column index counts as empty text, which comes
        ' before any non-empty cell when ascending.
        Return If(_column < row.SubItems.Count, row.SubItems(_column).Text, "")
    End Function
End Class
