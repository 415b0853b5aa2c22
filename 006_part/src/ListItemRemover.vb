''' <summary>
''' Removes rows from a list view
''' </summary>
Public Module ListItemRemover
    ''' <summary>
    ''' Removes the selected rows
    ''' </summary>
    Public Sub RemoveSelected(ByVal list As ListView)
        For Each item As ListViewItem In list.SelectedItems.Cast(Of ListViewItem)().ToList()
            list.Items.Remove(item)
        Next
    End Sub
End Module
