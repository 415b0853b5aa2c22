''' <summary>
''' Checks that the editors built by ControlFactory and the page containers work against the
''' registry-backed tweaks they wrap. Each tweak test writes through a control and then reads back
''' from the registry or from a newly built control, so the value lives in the store and not in the
''' control. The layout tests check column placement, one-time row initialization, refresh
''' forwarding and ribbon button events.
''' </summary>
Public Class TweakControlTests
    <Fact>
    Public Sub OnOffControlWritesThroughTheTweakAndAFreshControlReadsIt()
        Dim tweak As Interfaces.IBooleanTweaker = New StickyKeysTweak()
        ' Starting from off makes ticking the box a real change, which IsModified and Restore
        ' below rely on.
        tweak.Value = False
        Dim box As OptionCheckEdit = CType(ControlFactory.GenBool(tweak), OptionCheckEdit)
        box.Checked = True
        ' Flags is read as text and converted, and And 1 keeps only the lowest bit, which is the
        ' one this tweak switches.
        Assert.Equal(1, CInt(Registry.CurrentUser.OpenSubKey("Control Panel\Accessibility\StickyKeys").GetValue("Flags")) And 1)
        Assert.True(CType(ControlFactory.GenBool(New StickyKeysTweak()), OptionCheckEdit).Checked)
        Assert.True(box.IsModified())
        box.Restore()
        box.RefreshValue()
        Assert.False(box.Checked)
    End Sub

    <Fact>
    Public Sub IntervalControlKeepsToTheTweakBounds()
        Dim editor As ControlFactory.IntervalEditor = CType(ControlFactory.GenByCustomWidth(New MenuShowDelaySetting(), 155), ControlFactory.IntervalEditor)
        editor.Number.Value = 600
        Assert.Equal(600, New MenuShowDelaySetting().Value)
        ' 5000 lies above the tweak's Maximum of 1000, so the refreshed editor shows 1000 instead.
        RegistryHelper.SetValue(Registry.CurrentUser, "Control Panel\Desktop", "MenuShowDelay", 5000, RegistryValueKind.String)
        editor.RefreshValue()
        Assert.Equal(1000D, editor.Number.Value)
        ' Assigning past the bound directly throws, unlike a stored value, which is clamped on
        ' refresh.
        Assert.Throws(Of ArgumentOutOfRangeException)(Sub() editor.Number.Value = 1100)
    End Sub

    <Fact>
    Public Sub ChoiceControlSelectsOneOption()
        Dim selector As ControlFactory.OptionSelector = CType(ControlFactory.GenSelect(New WaitToKillServiceTimeoutChoice()), ControlFactory.OptionSelector)
        Assert.Equal(2, selector.List.Items.Count)
        selector.List.SelectedIndex = 1
        Assert.True(New WaitToKillServiceTimeoutChoice().Options(1).Value)
        Assert.Equal(1, selector.List.SelectedIndex)
    End Sub
End Class

Public Class PageLayoutTests
    <Fact>
    Public Sub ConfigEntryPlacesControlsInColumnsUnderItsCaption()
        Dim first As New CheckBox(), second As New CheckBox(), third As New CheckBox()
        ' With two columns the three boxes fill two rows: first and second side by side, and third
        ' wrapping under first.
        Dim entry As New ConfigEntry("Caption", 2, New Control() {first, second, third})
        Assert.Equal(first.Top, second.Top)
        Assert.True(second.Left > first.Left)
        Assert.True(third.Top > first.Top)
        Assert.Equal(first.Left, third.Left)
        Assert.True(first.Top >= 18)
        Assert.True(entry.Height > third.Bottom)
    End Sub

    Private Class Row
        Inherits BaseUserControl
        Implements IIconEditor, Interfaces.IRefreshable
        Public Loads As Integer, Refreshes As Integer
        ''' <summary>
        ''' Init never sets Loaded, so Loaded turning true after ActivateItems shows that the panel
        ''' marks the row initialized itself.
        ''' </summary>
        Public Property Loaded As Boolean Implements IIconEditor.IsInitialized
        Public Sub Init() Implements IIconEditor.Init
            Loads += 1
        End Sub
        Public Sub ApplyLocalization() Implements IIconEditor.ApplyLocalization
        End Sub
        Public Sub RefreshValue() Implements Interfaces.IRefreshable.RefreshValue
            Refreshes += 1
        End Sub
    End Class

    <Fact>
    Public Sub StackPanelStacksActivatesOnceAndRefreshesItsRows()
        Dim first As New Row(), second As New Row()
        first.Height = 50
        Dim panel As New StackPanel(first, second)
        Assert.True(second.Top >= first.Bottom)
        panel.ActivateItems()
        ' On the second call both rows are already initialized, so Init is skipped and Loads stays
        ' at 1.
        panel.ActivateItems()
        Assert.Equal(1, first.Loads)
        Assert.True(second.Loaded)
        panel.RefreshItems()
        Assert.Equal(1, second.Refreshes)
    End Sub

    <Fact>
    Public Sub AddedEntryButtonRaisesItemSelectedWithItsEntry()
        Dim page As New ToolRibbonPage("Page", New ToolEntry() {})
        Dim entry As New ToolEntry(New StackPanel(), "Group", "Caption", "Description", False)
        Dim selected As ToolEntry = Nothing
        AddHandler page.ItemSelected, Sub(sender, e) selected = e.Entry
        page.AddEntry(entry)
        ' AddEntry appends the new button last, with the entry in its Tag and the entry's caption
        ' as its Caption.
        Dim button As DevExpress.XtraBars.BarItem = page.Items(page.Items.Count - 1)
        Assert.Same(entry, button.Tag)
        Assert.Equal("Caption", button.Caption)
        button.PerformClick()
        Assert.Same(entry, selected)
    End Sub
End Class
