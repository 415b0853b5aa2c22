''' <summary>
''' Tests folder and shell tools through their forms and panels: moving a user folder together with
''' its environment value and moving it back, keeping the source when a copy fails, changing a shell
''' icon with a backup and reverting it, emptying the folder TEMP names, saving a shortcut, and
''' deleting a startup entry. Each test works in fresh GUID-named folders from NewFolder. Dialogs
''' and message boxes opened by the code under test are answered by TestWindow timers, and private
''' controls and handlers are reached by reflection.
''' </summary>
Public Class FolderToolsTests
    Private Shared Function NewFolder() As String
        Dim folder As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Return folder
    End Function

    <Fact>
    Public Sub MovingAUserFolderCopiesItsTreeAndSetsTheVariable_RestoreSetsTheDefaultBack()
        Dim source As String = NewFolder()
        Directory.CreateDirectory(Path.Combine(source, "sub"))
        File.WriteAllText(Path.Combine(source, "sub", "a.txt"), "x")
        Dim target As String = Path.Combine(NewFolder(), "AppData")
        Using form As New TransferForm()
            ' Expected to copy the whole tree, sub\a.txt included, into a target that does not
            ' exist yet, and to set the appdata value under HKCU\Environment to that target.
            form.ExecuteTransfer("HKEY_CURRENT_USER", "HKEY_CURRENT_USER", "appdata", source, target)
            Assert.Equal("x", File.ReadAllText(Path.Combine(target, "sub", "a.txt")))
            Assert.Equal(target, Registry.CurrentUser.OpenSubKey("Environment").GetValue("appdata"))

            ' Moving back: the value must return to the profile's AppData\Roaming, and the copied
            ' tree must be found there.
            form.SaveRegistryEntry("HKEY_CURRENT_USER", "HKEY_CURRENT_USER", "appdata", target)
            Dim defaultPath As String = Environment.GetFolderPath(Environment.SpecialFolder.UserProfile) & "\AppData\Roaming"
            Assert.Equal(defaultPath, Registry.CurrentUser.OpenSubKey("Environment").GetValue("appdata"))
            Assert.True(File.Exists(defaultPath & "\sub\a.txt"))
        End Using
    End Sub

    <Fact>
    Public Sub AMoveThatCannotCopyEveryFileKeepsTheSource()
        Dim source As String = NewFolder()
        Directory.CreateDirectory(Path.Combine(source, "sub"))
        File.WriteAllText(Path.Combine(source, "sub", "a.txt"), "x")
        Dim target As String = NewFolder()
        ' A file named sub sits where the copy needs a folder, so the sub tree cannot be copied;
        ' the source file must still be there afterwards.
        File.WriteAllText(Path.Combine(target, "sub"), "a file where the folder goes")
        Using form As New TransferForm()
            form.ExecuteTransfer("HKEY_CURRENT_USER", "HKEY_CURRENT_USER", "testmove", source, target)
        End Using
        Assert.Equal("x", File.ReadAllText(Path.Combine(source, "sub", "a.txt")))
    End Sub

    Private Shared Function Field(Of T)(ByVal owner As Object, ByVal name As String) As T
        ' Reads a private instance field by name; with a wrong name GetField gives Nothing and the
        ' call fails with a NullReferenceException.
        Return CType(owner.GetType().GetField(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(owner), T)
    End Function

    ''' <summary>
    ''' Answers the icon picker with a file (OK) or, for Nothing, Cancel
    ''' </summary>
    Private Shared Sub PickIcon(ByVal list As ListView, ByVal chosen As String)
        ' The picker is modal, so PerformClick returns only once it closes; the timer ticks on the
        ' UI thread inside its message loop, types the path into the picker's first TextBox and
        ' closes it by setting DialogResult.
        Using answer As Timer = TestWindow.Answer(DialogResult.OK, Sub(picker)
                                                                        If chosen IsNot Nothing Then TestWindow.Find(Of TextBox)(picker)(0).Text = chosen
                                                                        picker.DialogResult = If(chosen Is Nothing, DialogResult.Cancel, DialogResult.OK)
                                                                    End Sub)
            list.ContextMenuStrip.Items(0).PerformClick()
        End Using
    End Sub

    <Fact>
    Public Sub ChangingAnIconStoresTheChosenLocationAndKeepsTheFirstBackup_RevertRestoresIt()
        Dim folder As String = NewFolder()
        For Each name As String In {"computer.png", "other.png"}
            Using bmp As New Bitmap(16, 16)
                bmp.Save(Path.Combine(folder, name), Imaging.ImageFormat.Png)
            End Using
        Next
        Dim iconFile As String = folder & "\computer.png", otherFile As String = folder & "\other.png"
        Dim section As String = "CLSID\{20D04FE0-3AEA-1069-A2D8-08002B30309D}\DefaultIcon"
        Registry.ClassesRoot.CreateSubKey(section).SetValue("", iconFile)
        Using host As New Form(), page As New ShortcutsPage()
            host.Controls.Add(page)
            host.Show()
            CType(page, IIconEditor).Init()
            Dim list As ListView = Field(Of ListView)(page, "shortcutsList")
            Assert.Equal(1, list.Items.Count)
            Assert.Equal(0, list.Items(0).ImageIndex)
            list.Items(0).Selected = True
            Assert.Equal(1, list.SelectedItems.Count)
            PickIcon(list, otherFile)
            ' A chosen file is written with ",0" appended as its icon index; the cancelled pick
            ' that follows must leave this value unchanged.
            Assert.Equal(otherFile & ",0", Registry.ClassesRoot.OpenSubKey(section).GetValue(""))
            PickIcon(list, Nothing)
            Assert.Equal(otherFile & ",0", Registry.ClassesRoot.OpenSubKey(section).GetValue(""))
            ' IconBackup still holds the path seeded at the start, not the value written by the
            ' first change.
            Assert.Equal(iconFile, Registry.ClassesRoot.OpenSubKey(section).GetValue("IconBackup"))

            ' The second menu item reverts: the original value comes back and IconBackup is
            ' deleted.
            list.ContextMenuStrip.Items(1).PerformClick()
            Assert.Equal(iconFile, Registry.ClassesRoot.OpenSubKey(section).GetValue(""))
            Assert.Null(Registry.ClassesRoot.OpenSubKey(section).GetValue("IconBackup"))
        End Using
    End Sub

    <Fact>
    Public Sub TheTempCleanerEmptiesTheFolderTempNames()
        Dim temp As String = NewFolder()
        Directory.CreateDirectory(Path.Combine(temp, "d"))
        File.WriteAllText(Path.Combine(temp, "d", "f.tmp"), "x")
        File.WriteAllText(Path.Combine(temp, "g.tmp"), "x")
        ' TEMP is changed for this process only, so CleanUserTemp is expected to empty this test
        ' folder, files in subfolders included.
        Environment.SetEnvironmentVariable("TEMP", temp)
        ' Call is required because a Visual Basic statement cannot begin with New.
        Call New ShellIntegration().CleanUserTemp()
        Assert.Empty(Directory.GetFiles(temp, "*", SearchOption.AllDirectories))
    End Sub

    <Fact>
    Public Sub ASendToShortcutPointsAtTheChosenFolder()
        Dim chosen As String = NewFolder(), sendTo As String = NewFolder()
        Dim link As String = sendTo & "\" & Path.GetFileName(chosen) & ".lnk"
        Using panel As New SettingsPanel()
            Dim shortcut As IWshRuntimeLibrary.IWshShortcut = CType(panel.CreateShortcut(link), IWshRuntimeLibrary.IWshShortcut)
            shortcut.TargetPath = chosen
            shortcut.Save()
            Assert.True(File.Exists(Path.Combine(sendTo, Path.GetFileName(chosen) & ".lnk")))
            Assert.Equal(chosen, CType(panel.CreateShortcut(link), IWshRuntimeLibrary.IWshShortcut).TargetPath)
        End Using
    End Sub

    <Fact>
    Public Sub DeletingAStartupEntryRemovesItsRunValueAndLeavesItsFolder()
        Dim folder As String = NewFolder()
        Dim run As String = "Software\Microsoft\Windows\CurrentVersion\Run"
        Registry.CurrentUser.CreateSubKey(run).SetValue("TestDeleted", folder)
        Using host As New Form(), panel As New SettingsPanel()
            host.Controls.Add(panel)
            host.Show()
            Dim tree As DevExpress.XtraTreeList.TreeList = Field(Of DevExpress.XtraTreeList.TreeList)(panel, "SmartLauncherApplication")
            Field(Of ShellIntegration)(panel, "chm").AddStartupValues(tree, "", 4, Nothing)
            ' The delete handler is first clicked with no node focused; an exception thrown there
            ' would reach the test through reflection, so this step must pass without error.
            tree.FocusedNode = Nothing
            TestWindow.Click(panel, "DeleteApplicationBarButtonItem_ItemClick")
            tree.FocusedNode = tree.FindNodeByFieldValue("ProgramFriendlyName", "TestDeleted")
            ' Yes answers the confirmation; afterwards the TestDeleted value must be gone while
            ' the folder it names still exists.
            Using answer As Timer = TestWindow.Answer(DialogResult.Yes)
                TestWindow.Click(panel, "DeleteApplicationBarButtonItem_ItemClick")
            End Using
            Assert.Null(Registry.CurrentUser.OpenSubKey(run).GetValue("TestDeleted"))
            Assert.True(Directory.Exists(folder))
        End Using
    End Sub
End Class
