Imports System.Linq
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid

Public Class StartupEntriesTests
    Private Const RunKey As String = "Software\Microsoft\Windows\CurrentVersion\Run"

    Private Shared Function Entry(ByVal store As StartupItemStore, ByVal name As String) As ListViewItem
        store.LoadAutorun()
        Return store.execCollection.FirstOrDefault(Function(i) i.Text = name)
    End Function

    <Fact>
    Public Sub PageListsARunEntryAndTickingItsStateDisablesIt()
        Registry.CurrentUser.CreateSubKey(RunKey).SetValue("PageTool", "/bin/true --quiet")
        Dim page As New StartupEntriesForm()
        CType(page, IIconEditor).Init()
        Dim view As GridView = CType(page.Controls.OfType(Of GridControl)().First().MainView, GridView)
        Dim row As Integer = Enumerable.Range(0, view.RowCount).First(Function(r) view.GetRowCellDisplayText(r, "fItemExecute_btnPath") = "PageTool")
        Assert.Equal("/bin/true --quiet", view.GetRowCellDisplayText(row, "fItemExecute_lblName"))
        view.FocusedRowHandle = row
        view.SetRowCellValue(row, "State", False)
        Assert.Null(Registry.CurrentUser.OpenSubKey(RunKey).GetValue("PageTool"))
        Assert.False(Entry(New StartupItemStore(), "PageTool").Checked)
    End Sub

    <Fact>
    Public Sub DisablingThenEnablingPutsTheValueBackAsItWas()
        Registry.CurrentUser.CreateSubKey(RunKey).SetValue("RoundTrip", "%HOME%\tool.exe", RegistryValueKind.ExpandString)
        Dim store As New StartupItemStore()
        store.ChangeStateAutorun(Entry(store, "RoundTrip"), False)
        Assert.Null(Registry.CurrentUser.OpenSubKey(RunKey).GetValue("RoundTrip"))
        Dim disabled As ListViewItem = Entry(store, "RoundTrip")
        Assert.False(disabled.Checked)
        store.ChangeStateAutorun(disabled, True)
        Dim key As RegistryKey = Registry.CurrentUser.OpenSubKey(RunKey)
        Assert.Equal(RegistryValueKind.ExpandString, key.GetValueKind("RoundTrip"))
        Assert.Equal("%HOME%\tool.exe", key.GetValue("RoundTrip", "", RegistryValueOptions.DoNotExpandEnvironmentNames))
        Assert.True(Entry(store, "RoundTrip").Checked)
    End Sub

    <Fact>
    Public Sub DeleteRemovesTheEntryFromItsPlace()
        Registry.LocalMachine.CreateSubKey(RunKey.Replace("Run", "RunOnce")).SetValue("Once", "/bin/true")
        Dim store As New StartupItemStore()
        store.DeleteAutorunByIndex(Entry(store, "Once"))
        Assert.Null(Entry(store, "Once"))
        Assert.Null(Registry.LocalMachine.OpenSubKey(RunKey.Replace("Run", "RunOnce")).GetValue("Once"))
    End Sub

    <Fact>
    Public Sub PropertiesWindowPaintsWithoutAnIcon()
        Dim lines As New List(Of String)(Enumerable.Repeat("x", 13))
        Using about As New AboutForm(lines, Nothing, "")
            about.Show()
            about.Refresh()
        End Using
    End Sub
End Class
