''' <summary>
''' The page of environment-variable folders that TransferForm works on (FolderList: description, path, value name, hive):
''' double-click a folder to move it or to restore its default place
''' </summary>
Public Class ItemListHost
    Inherits BaseUserControl
    Implements IIconEditor

    ''' <summary>
    ''' The variables list, filled by TransferForm.PopulateList
    ''' </summary>
    Public ReadOnly FolderList As New ListView()

    Public Property IsInitialized As Boolean Implements IIconEditor.IsInitialized

    Public Sub New()
        FolderList.View = View.Details
        FolderList.FullRowSelect = True
        FolderList.MultiSelect = False
        FolderList.Columns.Add("", 200)
        FolderList.Columns.Add("", 250)
        FolderList.Columns.Add("", 120)
        FolderList.Columns.Add("", 120)
        FolderList.Location = New Point(0, HeaderLabel.Bottom)
        FolderList.Size = New Size(Width, Height - HeaderLabel.Bottom)
        FolderList.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        Controls.Add(FolderList)
        FillsPanel = True
        TransferForm._listHost = Me
        AddHandler FolderList.DoubleClick, AddressOf OnFolderDoubleClick
    End Sub

    ''' <summary>
    ''' Lists the folders when the page is first shown
    ''' </summary>
    Public Sub Init() Implements IIconEditor.Init
        Using dialog As New TransferForm()
            dialog.PopulateList(FolderList)
        End Using
    End Sub

    Public Sub ApplyLocalization() Implements IIconEditor.ApplyLocalization
    End Sub

    Private Sub OnFolderDoubleClick(ByVal sender As Object, ByVal e As EventArgs)
        If FolderList.SelectedItems.Count = 0 Then Return
        Using dialog As New TransferForm()
            dialog.ShowDialog(FindForm())
        End Using
    End Sub
End Class
