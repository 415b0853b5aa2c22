''' <summary>
''' Writes disk description files into a fresh temporary folder and points the SMART reader's
''' data-folder setting at it, so every snapshot and panel reads those files. Tests then build
''' snapshots through SmartReaderSource or walk disks with SmartReader, and check text by collecting
''' it from the whole control tree. Rewriting a file between snapshots shows that each GetSnapshot
''' call reads the files again.
''' </summary>
Public Class SmartPanelTests
    ''' <summary>
    ''' The single {0} appears both in the sensor line and as the last field of the temperature
    ''' attribute, so one format argument sets both readings.
    ''' </summary>
    Private Const Hdd As String = "model=HDD one" & vbLf & "serial=S1" & vbLf & "volume=/" & vbLf & "sensor={0};5;60" & vbLf &
        "attribute=5;Reallocated Sectors Count;30;100;36;12" & vbLf & "attribute=9;Power-On Hours;90;90;0;1000" & vbLf &
        "attribute=194;Temperature;40;45;0;{0}"
    ''' <summary>
    ''' This disk has no attribute lines, and the tests expect it to be listed but not counted as
    ''' SMART-correct.
    ''' </summary>
    Private Const SmartOff As String = "model=SSD two" & vbLf & "serial=S2" & vbLf & "rotation=0" & vbLf & "sensor=30;0;70"

    ''' <summary>Points the SMART reader at a new folder holding the given disk files</summary>
    Private Shared Function UseDisks(ByVal ParamArray disks As String()) As String
        ' A new GUID-named folder per call keeps one test's disk files out of another's.
        Dim folder As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString())
        Directory.CreateDirectory(folder)
        For i As Integer = 0 To disks.Length - 1
            ' Files are named disk0, disk1 and so on in argument order, so a file's number matches
            ' the disk index used later.
            File.WriteAllText(Path.Combine(folder, "disk" & i & ".txt"), disks(i))
        Next
        RegistrySettings.Initialize("TestCompany", "TestProduct", Guid.Empty)
        RegistrySettings.Write(HDDObserver.Implementation.SmartReader.DataFolderSetting, folder)
        Return folder
    End Function

    ''' <summary>
    ''' Collects Text depth-first from the control and every descendant, empty strings included.
    ''' </summary>
    Private Shared Function Texts(ByVal c As Control) As List(Of String)
        Dim all As New List(Of String) From {c.Text}
        For Each child As Control In c.Controls
            all.AddRange(Texts(child))
        Next
        Return all
    End Function

    ''' <summary>Hosts a panel the way the main window does (panel in its tool host on a form), so it refreshes</summary>
    Private Shared Function Hosted(Of T As BaseUserControl)(ByVal panel As T) As T
        Dim form As New Form()
        form.Controls.Add(New StackPanel(panel))
        Return panel
    End Function

    <Fact>
    Public Sub TwoDisksGiveAPanelEachAndASmartPanelOnlyForTheValidOne()
        UseDisks(String.Format(Hdd, 38), SmartOff)
        Dim data As EntryCatalog = New SmartReaderSource().GetSnapshot()
        Assert.Equal(2, data.Hdds().Length)
        Assert.Contains("HDD one", Texts(New ReportDetailView(data, 0)))
        Assert.Contains("SSD two", Texts(New ReportDetailView(data, 1)))

        Dim reader As New HDDObserver.Implementation.SmartReader()
        reader.Init()
        Dim smartPanels As New List(Of DiskItem)
        For i As Integer = 0 To reader.HddCount - 1
            reader.Refresh(i)
            ' Refresh must run for an index before IsSmartCorrect is read, because the flag
            ' describes the disk last refreshed.
            If reader.IsSmartCorrect Then smartPanels.Add(New DiskItem(reader, i))
        Next
        Assert.Equal(1, smartPanels.Count)
        ' The three rows match the three attribute lines of the first disk, and the search covers
        ' nested controls.
        Assert.Equal(3, smartPanels(0).Controls.Find("Smart_Row", True).Length)
    End Sub

    <Fact>
    Public Sub AScrolledSmartTableLaysItsGroupsOutInPlace()
        UseDisks(String.Format(Hdd, 38))
        Using host As New Form()
            Dim table As New ReadingGroupPanel(New SmartReaderSource().GetSnapshot())
            host.Controls.Add(table)
            host.Show()
            ' A height of 60 is too small for the groups, so the scroller gets room to scroll by
            ' 30.
            table.Height = 60
            Dim scroller As Panel = table.Controls.OfType(Of Panel)().First(Function(p) p.AutoScroll)
            scroller.AutoScrollPosition = New Point(0, 30)
            scroller.PerformLayout()
            Assert.Equal(0, scroller.Controls(0).Top)
        End Using
    End Sub

    <Fact>
    Public Sub AnAttributeBelowItsThresholdFails()
        UseDisks(String.Format(Hdd, 38))
        Dim data As EntryCatalog = New SmartReaderSource().GetSnapshot()
        Dim table As Reading() = data.Sections()(0).Attributes()
        ' The first attribute is expected to be flagged Critical2, the second Good and the third
        ' as the temperature reading.
        Assert.Equal(ReadingFlags.Critical2, table(0).Flags)
        Assert.Equal(ReadingFlags.Good, table(1).Flags)
        Assert.Equal(ReadingFlags.Temperature, table(2).Flags)
        Assert.Contains("Reallocated Sectors Count", Texts(New ReadingRow(data, 0, 0)))
        Assert.False(data.Hdds()(0).IsHealthy())
    End Sub

    <Fact>
    Public Sub HealthPanelShowsTheTemperatureInFahrenheitAndFollowsNewReadings()
        Dim folder As String = UseDisks(String.Format(Hdd, 40))
        Dim source As New SmartReaderSource()
        Dim health As EntryEditor = Hosted(New EntryEditor(source.GetSnapshot(), 0))
        health.ShowEntry(source.GetSnapshot().GetEntries())
        ' 40 degrees gives 40 × 9 / 5 + 32 = 104 °F, and 45 degrees below gives 113 °F.
        Assert.Contains(String.Format("{0:0.00} GB ({1:0.00}°F)", 40.0F, 104.0F), Texts(health))

        ' Rewriting disk0.txt and taking a new snapshot must change the shown reading, so the
        ' panel follows the new data.
        File.WriteAllText(Path.Combine(folder, "disk0.txt"), String.Format(Hdd, 45))
        health.ShowEntry(source.GetSnapshot().GetEntries())
        Assert.Contains(String.Format("{0:0.00} GB ({1:0.00}°F)", 45.0F, 113.0F), Texts(health))
    End Sub

    <Fact>
    Public Sub ASnapshotWithNoDrivesRefreshesWithoutError()
        UseDisks()
        Dim source As New SmartReaderSource()
        Dim data As EntryCatalog = source.GetSnapshot()
        Assert.Empty(data.Hdds())
        Dim summary As ItemDetailsPanel = Hosted(New ItemDetailsPanel(data))
        Dim report As New SingleItemPanel(data)
        ' Both panels are given new empty snapshots and must accept them without throwing, and the
        ' summary still shows the machine name.
        summary.LoadRecord(source.GetSnapshot())
        report.SetItemData(source.GetSnapshot())
        Assert.Contains(Environment.MachineName, Texts(summary))
    End Sub
End Class
