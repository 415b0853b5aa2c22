' Lets the user change and restore the icons of the shortcuts listed in a ListView, keeping each
' entry's shown icon and its stored value in step. In each row, subitem 2 holds the current
' "file,index" location, subitem 3 the key passed to ShortcutStore, and subitem 4 a backup
' location that is empty until the first change. Init runs BuildContextMenu, which builds the
' context menu and fills the list. The change and revert handlers then edit the row and the store
' together, and call ShortcutsList_SelectedIndexChanged to reset which actions are enabled.
Imports DevExpress.XtraBars

Public Class ShortcutsPage
    Implements IIconEditor

    ''' <summary>
    ''' Only read and written through IsInitialized; nothing in this class sets it.
    ''' </summary>
    Private _isLoaded As Boolean
    Private iconsMenu As ContextMenuStrip

    Public Sub New()
        InitializeComponent()
        ' The bar skin follows the target suite so the toolbar matches the rest of the UI.
        barController.LookAndFeel.SkinName = ProductInfo.TargetSuite
        ' Customization is turned off so users cannot rearrange or hide the fixed menu and
        ' toolbar.
        barManager.AllowQuickCustomization = False
        barManager.AllowCustomization = False
        barManager.ShowFullMenus = False

        ApplyLocalization()
    End Sub

    ''' <summary>
    ''' Локализация элементов управления
    ''' </summary>
    Public Sub ApplyLocalization() Implements IIconEditor.ApplyLocalization
        toolsBar.BarName = Localizator.SG.Tr("Check", 1081)
        toolsBar.Text = Localizator.SG.Tr("Повреждения", 1081)
        changeIconItem.Caption = Localizator.SG.Tr("&Восстановить", 1565)
        revertIconItem.Caption = Localizator.SG.Tr("&Починить сразу", 1608)
        mainMenuBar.BarName = Localizator.SG.Tr("Menu", 1252)
        mainMenuBar.Text = Localizator.SG.Tr("Проверить", 1252)
        keyColumn.Text = Localizator.SG.Tr("Ключ", 1610)
        valueColumn.Text = Localizator.SG.Tr("Значение", 1611)
        pathColumn.Text = Localizator.SG.Tr("Путь", 1612)
        sectionColumn.Text = Localizator.SG.Tr("Раздел", 1613)
        commandColumn.Text = Localizator.SG.Tr("Команда", 1614)
    End Sub

    Public Sub BuildContextMenuSafely() Implements IIconEditor.Init
        ' BuildContextMenu runs under a wait message owned by the containing form, because filling
        ' the list can take time.
        AppState.RunWithMessage(FindForm(), Localizator.SG.Tr("Отримання даних...", 1564), AddressOf BuildContextMenu)
    End Sub

    Property IsLoaded() As Boolean Implements IIconEditor.IsInitialized
        Get
            Return _isLoaded
        End Get
        Set(ByVal value As Boolean)
            _isLoaded = value
        End Set
    End Property

#Region " Функции компонентов "

    Private Sub ChangeIconItem_ItemClick( _
                     ByVal sender As Object _
                     , ByVal e As System.EventArgs _
                     )
        ' The context-menu entry calls this handler even when nothing is selected, so this guard
        ' keeps SelectedItems(0) from failing.
        If shortcutsList.SelectedItems.Count = 0 Then Exit Sub
        ' A backup is taken only on the first change, so after several changes subitem 4 still
        ' holds the location from before any change.
        If shortcutsList.SelectedItems(0).SubItems(4).Text = "" Then
            ' If the backup cannot be saved, the handler stops before the dialog opens, so the
            ' icon is never changed without a way back.
            If Not ShortcutStore.BackupIcon(shortcutsList.SelectedItems(0).SubItems(3).Text, shortcutsList.SelectedItems(0).SubItems(2).Text) = True Then
                MessageBoxHelper.ShowError(Localizator.SG.Tr("Ошибка при восстановлении!", 1609))
                Exit Sub
            Else
                shortcutsList.SelectedItems(0).SubItems(4).Text = shortcutsList.SelectedItems(0).SubItems(2).Text
            End If
        End If
        Try
            Dim location As String = shortcutsList.SelectedItems(0).SubItems(2).Text
            Dim iconFile As String = IconExtractor.ParseIconLocation(location)(0)
            Dim iconIndex As Integer = CInt(IconExtractor.ParseIconLocation(location)(1))
            ' The buffer starts with the current file and has a capacity of 500, which is passed
            ' as its size so the dialog can write the chosen path back into it.
            Dim buf As New System.Text.StringBuilder(iconFile, 500)
            Dim result As Integer = IconExtractor.PickIconDlg(Me.Handle, buf, buf.Capacity, iconIndex)
            iconFile = buf.ToString()
            ' A zero result leaves both the row and the store unchanged.
            If Not (result = 0) Then
                Dim newIcon As Icon = IconExtractor.LoadIcon(iconFile, iconIndex)
                ' Stored as file, comma, index (for example "shell32.dll,4"), the same form that
                ' ParseIconLocation splits back into parts 0 and 1.
                shortcutsList.SelectedItems(0).SubItems(2).Text = iconFile & "," & iconIndex
                ' Icons are always appended, never replaced, so the new icon's position is Count -
                ' 1.
                iconImages.Images.Add(newIcon)
                System.Windows.Forms.Application.DoEvents()
                ' Clearing the image index and pumping messages before setting the new one forces
                ' the row to repaint with the new image.
                shortcutsList.SelectedItems(0).ImageIndex = -1
                System.Windows.Forms.Application.DoEvents()
                shortcutsList.SelectedItems(0).ImageIndex = iconImages.Images.Count - 1
                ShortcutStore.SetIcon(shortcutsList.SelectedItems(0).SubItems(3).Text, shortcutsList.SelectedItems(0).SubItems(2).Text)
                ' Red marks a row whose icon differs from its backup; the revert handler sets it
                ' back to black.
                shortcutsList.SelectedItems(0).ForeColor = System.Drawing.Color.Red
                ' Called directly so the revert action becomes enabled now that the location
                ' differs from the backup.
                ShortcutsList_SelectedIndexChanged(Nothing, Nothing)
                ShellNotifier.NotifyAssociationChanged()
            End If
        Catch ex As Exception
            ErrorLogger.LogToEventLog(ex)
        End Try
    End Sub

    Private Sub ShortcutsList_SelectedIndexChanged( _
         ByVal sender As Object, _
         ByVal e As System.EventArgs)
        Try
            If shortcutsList.SelectedItems.Count > 0 Then
                changeIconItem.Enabled = True
                Dim location As String = shortcutsList.SelectedItems(0).SubItems(2).Text
                Dim backupLocation As String = shortcutsList.SelectedItems(0).SubItems(4).Text
                If _
                backupLocation <> "" Then
                    ' Both sides are expanded and lower-cased first, so "%SystemRoot%\A.DLL,1" and
                    ' its expanded lower-case form count as the same location and revert stays
                    ' disabled.
                    If Environment.ExpandEnvironmentVariables(location).ToLower() <> Environment.ExpandEnvironmentVariables(backupLocation).ToLower() Then
                        revertIconItem.Enabled = True
                    Else
                        revertIconItem.Enabled = False
                    End If
                Else
                    revertIconItem.Enabled = False
                End If
            End If
        Catch ex As Exception
            ErrorLogger.LogToEventLog(ex)
        End Try
    End Sub

    Private Sub RevertIconItem_ItemClick( _
                     ByVal sender As Object _
                     , ByVal e As System.EventArgs _
                     )
        ' The context-menu entry does not follow this Enabled flag, so the check blocks a revert
        ' when there is no selection or no differing backup.
        If revertIconItem.Enabled = False Then Return
        Try
            ' The store gets the backup value before the backup is removed, so if an exception is
            ' thrown part-way, the store can be updated while the row is not.
            ShortcutStore.SetIcon(shortcutsList.SelectedItems(0).SubItems(3).Text, shortcutsList.SelectedItems(0).SubItems(4).Text)
            ShortcutStore.RemoveBackup(shortcutsList.SelectedItems(0).SubItems(3).Text)
            shortcutsList.SelectedItems(0).SubItems(2).Text = shortcutsList.SelectedItems(0).SubItems(4).Text
            ' Clearing subitem 4 lets the next change take a fresh backup.
            shortcutsList.SelectedItems(0).SubItems(4).Text = ""
            Dim location As String = shortcutsList.SelectedItems(0).SubItems(2).Text
            Dim iconFile As String = IconExtractor.ParseIconLocation(location)(0)
            Dim iconIndex As Integer = CInt(IconExtractor.ParseIconLocation(location)(1))
            Dim newIcon As Icon = IconExtractor.LoadIcon(iconFile, iconIndex)
            iconImages.Images.Add(newIcon)
            System.Windows.Forms.Application.DoEvents()
            shortcutsList.SelectedItems(0).ImageIndex = -1
            System.Windows.Forms.Application.DoEvents()
            shortcutsList.SelectedItems(0).ImageIndex = iconImages.Images.Count - 1
            shortcutsList.SelectedItems(0).ForeColor = System.Drawing.Color.Black
            ShortcutsList_SelectedIndexChanged(Nothing, Nothing)
            ShellNotifier.NotifyAssociationChanged()
        Catch ex As Exception
            ErrorLogger.LogToEventLog(ex)
        End Try
    End Sub

#End Region

    Private Sub BuildContextMenu()
        updateTimer.Enabled = True
        iconsMenu = New ContextMenuStrip
        iconsMenu.ImageScalingSize = New System.Drawing.Size(24, 24)
        ' The menu entries call the same handlers as the bar items, so the guards inside those
        ' handlers also apply to right-click use.
        iconsMenu.Items.Add(Localizator.SG.Tr("&Восстановить", 1565), Nothing, AddressOf ChangeIconItem_ItemClick)
        iconsMenu.Items.Add(Localizator.SG.Tr("&Починить сразу", 1608), Nothing, AddressOf RevertIconItem_ItemClick)
        shortcutsList.ContextMenuStrip = iconsMenu
        ' The menu is attached before filling, and Fill loads both the rows and the image list
        ' that the rows' ImageIndex values refer to.
        ShortcutStore.Fill(shortcutsList, iconImages)
    End Sub

End Class
