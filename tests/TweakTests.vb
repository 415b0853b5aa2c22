''' <summary>
''' Checks the RegistryHelper read, write, delete and run-command helpers against a scratch key
''' under the current user, then round-trips several tweaks through their registry values and checks
''' icon-location parsing. The constructor wipes the scratch key before each test, so no test sees
''' values left by another. The tweak tests write through a tweak and read back either through the
''' same tweak, through a new instance or from the registry directly.
''' </summary>
Public Class RegistryHelperTests
    Private Const TestKey As String = "Software\RegistryHelperTest"

    Public Sub New()
        ' The False argument lets the delete pass quietly when the key is missing.
        Registry.CurrentUser.DeleteSubKeyTree(TestKey, False)
    End Sub

    <Fact>
    Public Sub FlagReadTakesDefaultAndInvertedForm()
        Dim hive As RegistryKey = Registry.CurrentUser
        Assert.False(RegistryHelper.GetBoolean(hive, TestKey, "Flag", 0, True))
        Assert.True(RegistryHelper.GetBoolean(hive, TestKey, "Flag", 1, True))
        ' With the last argument True the stored or default value is read as is; with False it is
        ' inverted, so default 0 reads as True here.
        Assert.True(RegistryHelper.GetBoolean(hive, TestKey, "Flag", 0, False))
        RegistryHelper.SetValue(hive, TestKey, "Flag", 1, RegistryValueKind.DWord)
        Assert.True(RegistryHelper.GetBoolean(hive, TestKey, "Flag", 0, True))
        ' Once 1 is stored the default no longer matters: True gives True and False inverts it to
        ' False.
        Assert.False(RegistryHelper.GetBoolean(hive, TestKey, "Flag", 0, False))
    End Sub

    <Fact>
    Public Sub WriteStoresTheGivenKindAndCreatesTheKey()
        ' The integer 300 written with the String kind reads back as the text "300".
        RegistryHelper.SetValue(Registry.CurrentUser, TestKey & "\Deep", "Text", 300, RegistryValueKind.String)
        RegistryHelper.SetValue(Registry.CurrentUser, TestKey & "\Deep", "Number", 7, RegistryValueKind.DWord)
        Assert.Equal("300", RegistryHelper.GetValue(Registry.CurrentUser, TestKey & "\Deep", "Text", Nothing))
        Assert.Equal(7, RegistryHelper.GetValue(Registry.CurrentUser, TestKey & "\Deep", "Number", 0))
        ' A missing key yields the supplied default instead of an error.
        Assert.Equal("none", RegistryHelper.GetValue(Registry.CurrentUser, TestKey & "\Absent", "Text", "none"))
    End Sub

    <Fact>
    Public Sub EachDeleteFormRemovesWhatItNames()
        Dim hive As RegistryKey = Registry.CurrentUser
        RegistryHelper.SetValue(hive, TestKey & "\Parent\Child\Leaf", "V", 1, RegistryValueKind.DWord)
        RegistryHelper.SetValue(hive, TestKey & "\Values", "Keep", 1, RegistryValueKind.DWord)
        RegistryHelper.SetValue(hive, TestKey & "\Values", "Drop", 1, RegistryValueKind.DWord)
        RegistryHelper.DeleteValue(hive, TestKey & "\Values", "Drop")
        Assert.Null(RegistryHelper.GetValue(hive, TestKey & "\Values", "Drop", Nothing))
        Assert.Equal(1, RegistryHelper.GetValue(hive, TestKey & "\Values", "Keep", Nothing))
        ' Child is removed even though it has a Leaf subkey below it, while Parent stays.
        RegistryHelper.DeleteSubKey(hive, TestKey & "\Parent", "Child")
        Assert.Null(hive.OpenSubKey(TestKey & "\Parent\Child"))
        Assert.NotNull(hive.OpenSubKey(TestKey & "\Parent"))
        RegistryHelper.DeleteKey(hive, TestKey)
        Assert.Null(hive.OpenSubKey(TestKey))
        Registry.ClassesRoot.CreateSubKey("RegistryHelperTestClass\shell").Close()
        ' The one-argument DeleteKey works on keys under the classes root.
        RegistryHelper.DeleteKey("RegistryHelperTestClass")
        Assert.Null(Registry.ClassesRoot.OpenSubKey("RegistryHelperTestClass"))
    End Sub

    <Fact>
    Public Sub OneStringFormRunsTheCommandAndWaits()
        Dim marker As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))
        ' The marker exists right after the call returns, which shows that RunCommand waits for
        ' the command to finish.
        RegistryHelper.RunCommand("touch " & marker)
        Assert.True(File.Exists(marker))
    End Sub
End Class

Public Class TweakRoundTripTests
    <Fact>
    Public Sub OnOffTweakWritesAndReadsItsValue()
        Dim tweak As Interfaces.IBooleanTweaker = New StickyKeysTweak()
        ' "510" has its lowest bit clear, so the tweak reads as off.
        Registry.CurrentUser.CreateSubKey("Control Panel\Accessibility\StickyKeys").SetValue("Flags", "510")
        Assert.False(tweak.Value)
        tweak.Value = True
        Assert.True(tweak.Value)
        ' Turning on sets only the lowest bit, so 510 becomes 511, and the value stays a String
        ' rather than turning into a number.
        Assert.Equal("511", Registry.CurrentUser.OpenSubKey("Control Panel\Accessibility\StickyKeys").GetValue("Flags"))
        Assert.Equal(RegistryValueKind.String, Registry.CurrentUser.OpenSubKey("Control Panel\Accessibility\StickyKeys").GetValueKind("Flags"))
        tweak.Value = False
        Assert.False(tweak.Value)
        Assert.Equal("510", Registry.CurrentUser.OpenSubKey("Control Panel\Accessibility\StickyKeys").GetValue("Flags"))
        ' the disk timeout's off state is the system's default: no value
        Dim timeout As Interfaces.IBooleanTweaker = New DiskTimeOutValueTweak()
        timeout.Value = True
        timeout.Value = False
        Assert.Null(Registry.LocalMachine.OpenSubKey("SYSTEM\CurrentControlSet\Services\Disk").GetValue("TimeOutValue"))
    End Sub

    <Fact>
    Public Sub IntervalTweakStoresTextAndGivesItsBounds()
        Dim tweak As Interfaces.IIntervalSelecter = New MenuShowDelaySetting()
        Registry.CurrentUser.CreateSubKey("Control Panel\Desktop").DeleteValue("MenuShowDelay", False)
        ' With MenuShowDelay missing the tweak reports 400.
        Assert.Equal(400, tweak.Value)
        tweak.Value = 300
        Assert.Equal(300, tweak.Value)
        ' The number is stored as text, "300", just as the control panel value is.
        Assert.Equal("300", Registry.CurrentUser.OpenSubKey("Control Panel\Desktop").GetValue("MenuShowDelay"))
        ' Bounds 0 to 1000 with a step of 100 are what the interval editor clamps to.
        Assert.Equal(New Integer() {0, 1000, 100}, New Integer() {tweak.Minimum, tweak.Maximum, tweak.SmallStep})
    End Sub

    <Fact>
    Public Sub ChoiceOptionReadsBackAsSelected()
        Dim choice As Interfaces.ISelectTweaker = New StartupDelayChoice()
        Assert.Equal(3, choice.Options.Length)
        choice.Options(1).Value = True
        ' A new instance reads only the second option as set, so selecting one option clears the
        ' other two.
        Assert.Equal(New Boolean() {False, True, False}, Array.ConvertAll(New StartupDelayChoice().Options, Function(o) o.Value))
    End Sub

    <Fact>
    Public Sub GeneralOnOffTweakReadsBackWhatItWrites()
        Dim tweak As Interfaces.IBooleanTweaker = New DwmCompositionTweak()
        tweak.Value = True
        Assert.True(tweak.Value)
        tweak.Value = False
        Assert.False(tweak.Value)
        Dim daylight As Interfaces.IBooleanTweaker = New DynamicDaylightTimeDisabledTweak()
        daylight.Value = True
        Assert.True(daylight.Value)
        ' The daylight-time tweak must store its value as a DWord.
        Assert.Equal(RegistryValueKind.DWord, Registry.LocalMachine.OpenSubKey("SYSTEM\CurrentControlSet\Control\TimeZoneInformation").GetValueKind("DynamicDaylightTimeDisabled"))
    End Sub
End Class

Public Class IconLocationTests
    <Fact>
    Public Sub FullPathStaysAndBareNameIsInSystemFolder()
        ' The surrounding quotes are stripped, the path is kept whole and the index after the
        ' comma comes back as text.
        Assert.Equal(New String() {"C:\Program Files\x.exe", "3"}, IconExtractor.ParseIconLocation("""C:\Program Files\x.exe"",3"))
        ' A bare file name gets the system directory in front, and index "0" when none is given.
        Assert.Equal(New String() {Environment.SystemDirectory & "\shell32.dll", "0"}, IconExtractor.ParseIconLocation("shell32.dll"))
    End Sub
End Class
