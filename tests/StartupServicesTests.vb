Imports System.Linq
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid

Public Class StartupEntriesTests
    ''' <summary>
    ''' Run values under the current user are where these tests create the startup entries they
    ''' inspect.
    ''' </summary>
    Private Const RunKey As String = "Software\Microsoft\Windows\CurrentVersion\Run"

    ''' <summary>
    ''' Reloads the store on every call so the result reflects the registry at that moment, and
    ''' gives Nothing when no entry has that name.
    ''' </summary>
    Private Shared Function Entry(ByVal store As StartupItemStore, ByVal name As String) As ListViewItem
        store.LoadAutorun()
        Return store.execCollection.FirstOrDefault(Function(i) i.Text = name)
    End Function

    <Fact>
    Public Sub PageListsARunEntryAndTickingItsStateDisablesIt()
        ' Two entries are created so that changing one can be checked not to touch the other.
        Registry.CurrentUser.CreateSubKey(RunKey).SetValue("PageTool", "/bin/true --quiet")
        Registry.CurrentUser.CreateSubKey(RunKey).SetValue("PageOther", "/bin/true")
        Dim page As New StartupEntriesForm()
        ' Init is reached through IIconEditor; it is what fills the grid before rows are searched.
        CType(page, IIconEditor).Init()
        Dim view As GridView = CType(page.Controls.OfType(Of GridControl)().First().MainView, GridView)
        ' The column named fItemExecute_btnPath holds the entry name, and fItemExecute_lblName
        ' holds the command line.
        Dim row As Integer = Enumerable.Range(0, view.RowCount).First(Function(r) view.GetRowCellDisplayText(r, "fItemExecute_btnPath") = "PageTool")
        Assert.Equal("/bin/true --quiet", view.GetRowCellDisplayText(row, "fItemExecute_lblName"))
        ' the box ticked is the entry changed, whichever row is selected
        view.FocusedRowHandle = Enumerable.Range(0, view.RowCount).First(Function(r) view.GetRowCellDisplayText(r, "fItemExecute_btnPath") = "PageOther")
        ' Unticking State on the PageTool row, while PageOther is focused, must remove the
        ' PageTool value from the Run key.
        view.SetRowCellValue(row, "State", False)
        Assert.Null(Registry.CurrentUser.OpenSubKey(RunKey).GetValue("PageTool"))
        ' Fresh stores show that only the changed entry is now disabled and the other stays
        ' enabled.
        Assert.False(Entry(New StartupItemStore(), "PageTool").Checked)
        Assert.True(Entry(New StartupItemStore(), "PageOther").Checked)
    End Sub

    <Fact>
    Public Sub DisablingThenEnablingPutsTheValueBackAsItWas()
        ' An ExpandString value with an unexpanded variable lets the test check that both the kind
        ' and the raw text survive disabling.
        Registry.CurrentUser.CreateSubKey(RunKey).SetValue("RoundTrip", "%HOME%\tool.exe", RegistryValueKind.ExpandString)
        Dim store As New StartupItemStore()
        store.ChangeStateAutorun(Entry(store, "RoundTrip"), False)
        Assert.Null(Registry.CurrentUser.OpenSubKey(RunKey).GetValue("RoundTrip"))
        ' The disabled entry is still listed, unchecked, although its Run value is gone, so the
        ' store keeps disabled entries elsewhere.
        Dim disabled As ListViewItem = Entry(store, "RoundTrip")
        Assert.False(disabled.Checked)
        store.ChangeStateAutorun(disabled, True)
        Dim key As RegistryKey = Registry.CurrentUser.OpenSubKey(RunKey)
        Assert.Equal(RegistryValueKind.ExpandString, key.GetValueKind("RoundTrip"))
        ' DoNotExpandEnvironmentNames returns the stored text as written, so a match proves %HOME%
        ' was not expanded when the value was put back.
        Assert.Equal("%HOME%\tool.exe", key.GetValue("RoundTrip", "", RegistryValueOptions.DoNotExpandEnvironmentNames))
        Assert.True(Entry(store, "RoundTrip").Checked)
    End Sub

    <Fact>
    Public Sub DeleteRemovesTheEntryFromItsPlace()
        ' RunOnce under the local machine checks that deletion works outside the current user's
        ' Run key too.
        Registry.LocalMachine.CreateSubKey(RunKey.Replace("Run", "RunOnce")).SetValue("Once", "/bin/true")
        Dim store As New StartupItemStore()
        store.DeleteAutorun(Entry(store, "Once"))
        ' After deletion the entry is missing from a reloaded list as well as from the registry.
        Assert.Null(Entry(store, "Once"))
        Assert.Null(Registry.LocalMachine.OpenSubKey(RunKey.Replace("Run", "RunOnce")).GetValue("Once"))
    End Sub

    <Fact>
    Public Sub PropertiesWindowPaintsWithoutAnIcon()
        ' Thirteen lines with no icon and an empty string; showing and refreshing force a paint,
        ' and the test passes when nothing throws.
        Dim lines As New List(Of String)(Enumerable.Repeat("x", 13))
        Using about As New AboutForm(lines, Nothing, "")
            about.Show()
            about.Refresh()
        End Using
    End Sub
End Class

Public Class ServicesPageTests
    ''' <summary>
    ''' The trailing backslash lets a service name be appended straight onto this path.
    ''' </summary>
    Private Const Services As String = "SYSTEM\CurrentControlSet\Services\"

    ''' <summary> A service as the service table keeps it, never started </summary>
    Private Shared Sub AddService(ByVal name As String, ByVal start As Object, ByVal imagePath As String)
        Using key As RegistryKey = Registry.LocalMachine.CreateSubKey(Services & name)
            key.SetValue("Type", 16, RegistryValueKind.DWord)
            key.SetValue("DisplayName", name & " Display")
            key.SetValue("Start", start)
            key.SetValue("ImagePath", imagePath)
            ' Removing Status, with no error if it is absent, keeps the service from showing a
            ' state left over from earlier runs.
            key.DeleteValue("Status", False)
        End Using
    End Sub

    ''' <summary>
    ''' The page is hosted on a shown form so its controls have handles, and Init fills the list;
    ''' the list is handed back through ByRef.
    ''' </summary>
    Private Shared Function OpenPage(ByRef list As ListView) As ServicesView
        Dim page As New ServicesView()
        Dim host As New Form()
        host.Controls.Add(page)
        host.Show()
        CType(page, IIconEditor).Init()
        list = FindList(page)
        Return page
    End Function

    ''' <summary>
    ''' Depth-first search that returns the first ListView found under the parent, or Nothing when
    ''' there is none.
    ''' </summary>
    Private Shared Function FindList(ByVal parent As Control) As ListView
        For Each child As Control In parent.Controls
            Dim found As ListView = If(TypeOf child Is ListView, CType(child, ListView), FindList(child))
            If found IsNot Nothing Then Return found
        Next
        Return Nothing
    End Function

    Private Shared Function Row(ByVal list As ListView, ByVal name As String) As ListViewItem
        ' Rows are matched by display name, which AddService forms by appending " Display" to the
        ' service name.
        Return list.Items.Cast(Of ListViewItem)().FirstOrDefault(Function(i) i.Text = name & " Display")
    End Function

    Private Shared Sub Click(ByVal list As ListView, ByVal name As String, ByVal menuIndex As Integer)
        Row(list, name).Selected = True
        ' The row is selected first because the context menu commands act on the selected row.
        list.ContextMenuStrip.Items(menuIndex).PerformClick()
    End Sub

    <Fact>
    Public Sub ListShowsEachServiceWithItsStartTypeAndPathInPlace()
        AddService("TestAuto", 2, "/usr/sbin/auto")
        AddService("TestOff", 4, "/usr/sbin/off")
        AddService("TestBoot", 0, "/usr/sbin/boot")
        AddService("TestNoStart", 3, "/usr/sbin/nostart")
        ' Start is added and then deleted, so this service has no Start value at all.
        Registry.LocalMachine.OpenSubKey(Services & "TestNoStart", True).DeleteValue("Start")
        Dim list As ListView = Nothing
        OpenPage(list)
        ' A missing Start value shows the manual-start label, 2 shows the automatic label and 4
        ' the disabled label, while 0 has no label and is shown as its number.
        Assert.Equal("Вручную", Row(list, "TestNoStart").SubItems(2).Text)
        Assert.Equal("Автоматически", Row(list, "TestAuto").SubItems(2).Text)
        Assert.Equal("Отключена", Row(list, "TestOff").SubItems(2).Text)
        Assert.Equal("0", Row(list, "TestBoot").SubItems(2).Text)
        Assert.Equal("/usr/sbin/boot", Row(list, "TestBoot").SubItems(3).Text)
        ' Column 1 holds the status text, which is Stopped for a service that was never started.
        Assert.Equal(FileListLoader.GetStatusText(ServiceProcess.ServiceControllerStatus.Stopped), Row(list, "TestOff").SubItems(1).Text)
    End Sub

    <Fact>
    Public Sub StartThenStopChangesTheStatusShown()
        AddService("TestRun", 3, "/usr/sbin/run")
        Dim list As ListView = Nothing
        OpenPage(list)
        ' Menu item 3 starts the service, and the row's status text then changes to Running.
        Click(list, "TestRun", 3)
        Dim running As String = FileListLoader.GetStatusText(ServiceProcess.ServiceControllerStatus.Running)
        Assert.Equal(running, Row(list, "TestRun").SubItems(1).Text)
        Dim again As ListView = Nothing
        OpenPage(again)
        ' A second page opened separately shows Running as well, so the state is read from the
        ' service and not kept by the first list.
        Assert.Equal(running, Row(again, "TestRun").SubItems(1).Text)
        Click(list, "TestRun", 4)
        ' After item 4 stops the service, FillOneServiceState reads the row's status again before
        ' the check.
        FileListLoader.FillOneServiceState(Row(list, "TestRun"), "")
        Assert.Equal(FileListLoader.GetStatusText(ServiceProcess.ServiceControllerStatus.Stopped), Row(list, "TestRun").SubItems(1).Text)
    End Sub

    <Fact>
    Public Sub StartTypeChangeIsStored()
        AddService("TestType", 3, "/usr/sbin/type")
        Dim list As ListView = Nothing
        OpenPage(list)
        ' Item 7 stores Start 4 and item 5 stores Start 2, both written to the service's registry
        ' key.
        Click(list, "TestType", 7)
        Assert.Equal(4, Registry.LocalMachine.OpenSubKey(Services & "TestType").GetValue("Start"))
        Click(list, "TestType", 5)
        Assert.Equal(2, Registry.LocalMachine.OpenSubKey(Services & "TestType").GetValue("Start"))
    End Sub

    <Fact>
    Public Sub DeleteAfterYesRemovesTheServiceAndItsRow()
        AddService("TestGone", 3, "/usr/sbin/gone")
        Dim list As ListView = Nothing
        OpenPage(list)
        Dim answer As New Timer()
        answer.Interval = 200
        AddHandler answer.Tick, Sub()
                                    For Each box As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                        ' Any open form whose type is named MessageBoxForm is
                                        ' answered Yes, so the delete confirmation raised by the
                                        ' click is accepted; OpenForms is copied with ToList
                                        ' before forms are changed.
                                        If box.GetType().Name = "MessageBoxForm" Then box.DialogResult = DialogResult.Yes
                                    Next
                                End Sub
        answer.Start()
        Click(list, "TestGone", 8)
        answer.Stop()
        ' After confirmation both the list row and the service's registry key are gone.
        Assert.Null(Row(list, "TestGone"))
        Assert.Null(Registry.LocalMachine.OpenSubKey(Services & "TestGone"))
    End Sub

    <Fact>
    Public Sub RowCommandsWithNoRowSelectedDoNothing()
        Dim list As ListView = Nothing
        OpenPage(list)
        list.SelectedItems.Clear()
        ' Items 1, 2 and 8 act on a selected row, and with no selection each must return without
        ' throwing.
        For Each index As Integer In New Integer() {1, 2, 8}
            list.ContextMenuStrip.Items(index).PerformClick()
        Next
    End Sub

    <Fact>
    Public Sub OpenFolderHandsTheShellItsOwnStructureSize()
        ' The marshalled size must match the shell's SHELLEXECUTEINFO layout: 112 bytes for 64-bit
        ' pointers and 60 for 32-bit.
        Assert.Equal(If(IntPtr.Size = 8, 112, 60), Runtime.InteropServices.Marshal.SizeOf(GetType(ShellExecuteInfo)))
    End Sub

    <Fact>
    Public Sub OneBadServiceDoesNotEndTheList()
        ' Start is stored as the text "never" rather than a number; in alphabetical order this
        ' service comes before the good one, so the good one is read after the failure.
        AddService("TestAAbad", "never", "/usr/sbin/bad")
        AddService("TestZZgood", 3, "/usr/sbin/good")
        Dim list As ListView = Nothing
        OpenPage(list)
        ' The bad service is left out, while the one after it still gets a row.
        Assert.Null(Row(list, "TestAAbad"))
        Assert.NotNull(Row(list, "TestZZgood"))
    End Sub
End Class
