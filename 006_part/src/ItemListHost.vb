''' <summary>
''' The page of environment-variable folders that TransferForm works on (wm: description, path, value name, hive):
''' double-click a folder to move it or to restore its default place
''' </summary>
Public Class ItemListHost
    Inherits BaseUserControl
    Implements IIconEditor

    ''' <summary>
    ''' The variables list, filled by TransferForm.PopulateList
    ''' </summary>
    Public ReadOnly wm As New ListView()

    Public Property IsInitialized As Boolean Implements IIconEditor.IsInitialized

    Public Sub New()
        wm.View = View.Details
        wm.FullRowSelect = True
        wm.MultiSelect = False
        wm.Columns.Add("", 200)
        wm.Columns.Add("", 250)
        wm.Columns.Add("", 120)
        wm.Columns.Add("", 120)
        wm.Location = New Point(0, HeaderLabel.Bottom)
        wm.Size = New Size(Width, Height - HeaderLabel.Bottom)
        wm.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        Controls.Add(wm)
        FillsPanel = True
        TransferForm._listHost = Me
        AddHandler wm.DoubleClick, AddressOf OnFolderDoubleClick
    End Sub

    ''' <summary>
    ''' Lists the folders when the page is first shown
    ''' </summary>
    Public Sub Init() Implements IIconEditor.Init
        Using dialog As New TransferForm()
            dialog.PopulateList(wm)
        End Using
    End Sub

    Public Sub ApplyLocalization() Implements IIconEditor.ApplyLocalization
    End Sub

    Private Sub OnFolderDoubleClick(ByVal sender As Object, ByVal e As EventArgs)
        If wm.SelectedItems.Count = 0 Then Return
        Using dialog As New TransferForm()
            dialog.ShowDialog(FindForm())
        End Using
    End Sub
End Class
