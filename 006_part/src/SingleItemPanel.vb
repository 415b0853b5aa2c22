''' <summary>
''' A StackPanel with a localized "Update" header that holds a single ReadingGroupPanel built from
''' an EntryCatalog and starts not activated. SetItemData hands a new catalog to that same panel's
''' RefreshRows.
''' </summary>
Public Class SingleItemPanel
    Inherits StackPanel

    Private ReadOnly _itemPanel As ReadingGroupPanel

    Public Sub New(catalog As EntryCatalog)
        MyBase.New()
        MyBase.HeaderText = Localizator.SG.Tr("Update", 1043, New Object() {})
        Dim groups(0) As BaseUserControl
        _itemPanel = New ReadingGroupPanel(catalog)
        groups(0) = _itemPanel
        MyBase.SetItems(groups)
        MyBase.IsActivated = False
    End Sub

    Public Sub SetItemData(catalog As EntryCatalog)
        _itemPanel.RefreshRows(catalog)
    End Sub

End Class
