''' <summary>
''' Unit tests for shared services, each reached through static calls: settings kept in a registry
''' key per company and product, a dispatcher that fans notices out to registered listeners, undo of
''' registered restorable items, and helpers for colours, thumbnails, folder clearing and
''' serialization. Because these services keep their state between tests, the dispatcher test
''' removes both of its listeners before it asserts.
''' </summary>
Public Class RegistrySettingsTests
    Public Enum Mode
        First
        Second
    End Enum

    ''' <summary>
    ''' xUnit creates a new instance of the class for each test, so the settings store is
    ''' initialized again before every test here.
    ''' </summary>
    Public Sub New()
        RegistrySettings.Initialize("TestCompany", "TestProduct", Guid.Empty)
    End Sub

    <Fact>
    Public Sub ValuesRoundTripAndAbsentGivesDefault()
        RegistrySettings.Write("Color", Color.FromArgb(255, 10, 20, 30))
        RegistrySettings.Write("Point", New Point(3, 4))
        RegistrySettings.Write("Size", New Size(640, 480))
        ' Colors are compared through ToArgb because Color equality also weighs name and
        ' known-color state, which a color read back need not share.
        Assert.Equal(Color.FromArgb(255, 10, 20, 30).ToArgb(), RegistrySettings.Read("Color", Color.Empty).ToArgb())
        Assert.Equal(New Point(3, 4), RegistrySettings.Read("Point", Point.Empty))
        Assert.Equal(New Size(640, 480), RegistrySettings.Read("Size", Size.Empty))
        Assert.Equal(42, RegistrySettings.Read("Absent", 42))
    End Sub

    <Fact>
    Public Sub EnumIsStoredAsNumberAndReadBackAfterRestart()
        RegistrySettings.Write("Mode", Mode.Second)
        ' Reads the raw registry value to check how it is stored: the enum is expected as its
        ' underlying number (Mode.Second is 1), not as its name.
        Using key = Registry.CurrentUser.OpenSubKey("Software\TestCompany\TestProduct")
            Assert.Equal(1, key.GetValue("Mode"))
        End Using
        ' Initializing again plays the part of a restart; the read must turn the stored number
        ' back into Mode.Second.
        RegistrySettings.Initialize("TestCompany", "TestProduct", Guid.Empty)
        Assert.Equal(Mode.Second, RegistrySettings.Read("Mode", Mode.First))
    End Sub
End Class

Public Class NoticeTests
    ''' <summary>
    ''' Records every callback, in order, as one string; a dismissal gets a leading minus so it
    ''' differs from a message with the same text.
    ''' </summary>
    Private Class Listener
        Implements INoticeListener
        Public Received As New List(Of String)
        Public Sub OnNotice(ByVal notice As Notice) Implements INoticeListener.OnNotice
            Received.Add(notice.Title)
        End Sub
        Public Sub OnText(ByVal text As String) Implements INoticeListener.OnMessage
            Received.Add(text)
        End Sub
        Public Sub OnAll() Implements INoticeListener.OnRefresh
            Received.Add("all")
        End Sub
        Public Sub OnDismiss(ByVal text As String) Implements INoticeListener.OnDismiss
            Received.Add("-" & text)
        End Sub
    End Class

    <Fact>
    Public Sub DispatcherFansOutUntilListenerIsRemoved()
        Dim first As New Listener(), second As New Listener()
        NoticeDispatcher.AddListener(first)
        NoticeDispatcher.AddListener(second)
        NoticeDispatcher.Notify(New Notice("title", Severity.Information, "message", "details"))
        NoticeDispatcher.NotifyMessage("text")
        NoticeDispatcher.NotifyAll()
        NoticeDispatcher.DismissMessage("text")
        ' first is removed after the dismissal, so only second receives "later"; second is removed
        ' as well so the shared dispatcher keeps no listener from this test.
        NoticeDispatcher.RemoveListener(first)
        NoticeDispatcher.NotifyMessage("later")
        NoticeDispatcher.RemoveListener(second)
        Assert.Equal(New String() {"title", "text", "all", "-text"}, first.Received.ToArray())
        Assert.Equal(New String() {"title", "text", "all", "-text", "later"}, second.Received.ToArray())
    End Sub

    <Fact>
    Public Sub ComparerPutsHighestPriorityFirst()
        Dim notices As New List(Of Notice) From {
            New Notice("low", CType(0, Severity), "", ""),
            New Notice("high", CType(2, Severity), "", ""),
            New Notice("middle", CType(1, Severity), "", "")}
        notices.Sort(New NoticePriorityComparer())
        Assert.Equal(New String() {"high", "middle", "low"}, notices.ConvertAll(Function(n) n.Title).ToArray())
    End Sub
End Class

Public Class SettingsPersistenceTests
    ''' <summary>
    ''' Minimal restorable item: it counts as modified while Value is not 0, Restore puts it back to
    ''' 0, and RefreshValue only records that it was called.
    ''' </summary>
    Private Class Tweak
        Implements Interfaces.IRestorable, Interfaces.IRefreshable
        Public Value As Integer
        Public Refreshed As Boolean
        Public Function IsModified() As Boolean Implements Interfaces.IRestorable.IsModified
            Return Value <> 0
        End Function
        Public Sub Restore() Implements Interfaces.IRestorable.Restore
            Value = 0
        End Sub
        Public Sub RefreshValue() Implements Interfaces.IRefreshable.RefreshValue
            Refreshed = True
        End Sub
    End Class

    <Fact>
    Public Sub RestoreAllUndoesAndRefreshesModifiedItems()
        Dim item As New Tweak()
        ' Registered before the change, so that RestoreAll can find it and is expected both to
        ' restore and to refresh it.
        SettingsPersistence.RegisterRestorable(item)
        item.Value = 5
        Assert.True(SettingsPersistence.HasModifications())
        SettingsPersistence.RestoreAll()
        Assert.Equal(0, item.Value)
        Assert.True(item.Refreshed)
        Assert.False(item.IsModified())
    End Sub
End Class

Public Class HelperTests
    <Fact>
    Public Sub HsvToColorCoversGreyAndHueSectors()
        ' With saturation 0 the hue (200) is ignored and every channel equals the value 128; hue
        ' 360 must give the same red as hue 0, and 120 and 240 pure green and blue.
        Assert.Equal(Color.FromArgb(128, 128, 128).ToArgb(), ResourceImages.HsvToColor(200, 0, 128).ToArgb())
        Assert.Equal(Color.FromArgb(255, 0, 0).ToArgb(), ResourceImages.HsvToColor(360, 1, 255).ToArgb())
        Assert.Equal(Color.FromArgb(0, 255, 0).ToArgb(), ResourceImages.HsvToColor(120, 1, 255).ToArgb())
        Assert.Equal(Color.FromArgb(0, 0, 255).ToArgb(), ResourceImages.HsvToColor(240, 1, 255).ToArgb())
    End Sub

    <Fact>
    Public Sub ThumbnailIsSquareAndKeepsProportions()
        Using source As New Bitmap(200, 100)
            Using g = Graphics.FromImage(source)
                g.Clear(Color.Red)
            End Using
            ' The 200 by 100 source keeps its 2:1 proportions, so at scale 0.2 it fills 40 by 20
            ' of the 40 by 40 square; (20, 2) must fall in a transparent band and (20, 20) on red.
            Dim thumb As Bitmap = CType(ResourceImages.CreateThumbnail(source, 40), Bitmap)
            Assert.Equal(New Size(40, 40), thumb.Size)
            Assert.Equal(0, thumb.GetPixel(20, 2).A)
            Assert.Equal(Color.Red.ToArgb(), thumb.GetPixel(20, 20).ToArgb())
        End Using
    End Sub

    <Fact>
    Public Sub ClearDirectoryDeletesFilesInEverySubfolder()
        Dim root As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString())
        Directory.CreateDirectory(Path.Combine(root, "sub"))
        File.WriteAllText(Path.Combine(root, "a.txt"), "a")
        File.WriteAllText(Path.Combine(root, "sub", "b.txt"), "b")
        DirectoryCleaner.ClearDirectory(root)
        ' Every file in every subfolder must be gone, while the folders themselves, sub included,
        ' stay.
        Assert.Empty(Directory.GetFiles(root, "*", SearchOption.AllDirectories))
        Assert.True(Directory.Exists(Path.Combine(root, "sub")))
    End Sub

    <Fact>
    Public Sub SerializerRoundTrips()
        Dim value As New List(Of String) From {"one", "two"}
        Dim text As String = ObjectSerializer.Serialize(value)
        Assert.Equal(value, CType(ObjectSerializer.Deserialize(text), List(Of String)))
    End Sub
End Class
