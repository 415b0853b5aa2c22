Imports System.Reflection

''' <summary>
''' Starts the program's pages and main window the way Startup.Main does, and answers its message boxes
''' </summary>
Friend Module TestWindow
    ''' <summary>
    ''' Initializes settings and images and sets the trial start to today, then makes a SplashForm
    ''' without running its constructor, so all its fields start empty and only progressBar is given
    ''' a control.
    ''' </summary>
    Friend Function BuildPages() As ToolRibbonPage()
        RegistrySettings.Initialize("TestCompany", "TestProduct", Guid.Empty)
        ResourceImages.Initialize(GetType(Startup).Assembly, String.Empty, String.Empty)
        ' The tests run inside a trial that starts today
        RegistrySettings.WriteClassValue(LicenseManager.TrialStartName, CInt(DateTime.Today.ToOADate()))
        ' The splash's background is a resource of the entry assembly, which is the test runner here
        Dim splash = CType(Runtime.Serialization.FormatterServices.GetUninitializedObject(GetType(SplashForm)), SplashForm)
        GetType(SplashForm).GetField("progressBar", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(splash, New ProgressBar())
        Return TweakPageFactory.BuildPages(splash)
    End Function

    ''' <summary>
    ''' Closes every message box that opens with the given answer; other dialogs go to onDialog
    ''' </summary>
    Friend Function Answer(ByVal result As DialogResult, Optional ByVal onDialog As Action(Of Form) = Nothing) As Timer
        ' WinForms timers tick on the UI thread, also inside a modal dialog's message loop, so
        ' these checks run while ShowDialog or a message box still blocks the test.
        Dim timer As New Timer()
        timer.Interval = 100
        AddHandler timer.Tick, Sub()
                                   ' Takes a snapshot of the open forms, so forms that the answers
                                   ' below close do not change the collection being walked.
                                   For Each box As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                       If box.GetType().Name = "MessageBoxForm" Then
                                           box.DialogResult = result
                                       ElseIf onDialog IsNot Nothing AndAlso box.Modal Then
                                           onDialog(box)
                                       End If
                                   Next
                               End Sub
        timer.Start()
        Return timer
    End Function

    Friend Sub Wait(ByVal milliseconds As Integer)
        Dim until As DateTime = DateTime.Now.AddMilliseconds(milliseconds)
        While DateTime.Now < until
            ' DoEvents lets timer, paint and close messages run while the test waits; the short
            ' sleep keeps the loop from spinning.
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
    End Sub

    Friend Sub Click(ByVal form As Control, ByVal handler As String)
        ' Calls a private event handler by name, with Nothing for both sender and arguments; an
        ' exception inside it reaches the test wrapped in a TargetInvocationException.
        form.GetType().GetMethod(handler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(form, New Object() {Nothing, Nothing})
    End Sub

    Friend Function Find(Of T As Control)(ByVal parent As Control) As List(Of T)
        Dim found As New List(Of T)()
        ' Depth first: each child comes before its own descendants, and the parent itself is never
        ' included.
        For Each child As Control In parent.Controls
            If TypeOf child Is T Then found.Add(CType(child, T))
            found.AddRange(Find(Of T)(child))
        Next
        Return found
    End Function
End Module

Public Class FactoryPageTests
    <Fact>
    Public Sub BuildPagesGivesSixPagesOfEntriesThatHoldPanels()
        Dim pages As ToolRibbonPage() = TestWindow.BuildPages()
        Assert.Equal(6, pages.Length)
        For Each page As ToolRibbonPage In pages
            Assert.NotEmpty(page.Entries)
            ' Each page must have one item per entry, and each entry's provider at least one item.
            Assert.Equal(page.Entries.Count, page.Items.Count)
            For Each entry As ToolEntry In page.Entries
                Assert.NotEmpty(entry.Provider.Items)
            Next
        Next
    End Sub

    <Fact>
    Public Sub EveryWholeToolPanelLoadsAndShowsItsContent()
        Using answer As Timer = TestWindow.Answer(DialogResult.OK)
            For Each page As ToolRibbonPage In TestWindow.BuildPages()
                For Each entry As ToolEntry In page.Entries
                    ' Items are activated before their controls are counted, and more than one
                    ' control counts as shown content; the timer closes any message box that
                    ' loading opens.
                    entry.Provider.ActivateItems()
                    For Each panel As BaseUserControl In entry.Provider.Items
                        Assert.True(panel.Controls.Count > 1, panel.GetType().Name)
                    Next
                Next
            Next
        End Using
    End Sub
End Class

Public Class MainWindowTests
    Private Shared Function OpenWindow(ByRef pages As ToolRibbonPage()) As Form
        pages = TestWindow.BuildPages()
        Dim window As New MainForm(pages)
        ' Startup message boxes are closed with OK while the window gets half a second to load;
        ' the window is returned open, for the caller to close or dispose.
        Using answer As Timer = TestWindow.Answer(DialogResult.OK)
            window.Show()
            TestWindow.Wait(500)
        End Using
        Return window
    End Function

    Private Shared Function SwitchOf(ByVal window As Form, ByVal pages As ToolRibbonPage(), ByRef tweak As Interfaces.IBooleanTweaker) As OptionCheckEdit
        ' Entry 1 of page 4 is expected to hold a switch bound to StickyKeysTweak; First throws if
        ' there is none.
        Dim entry As ToolEntry = pages(4).Entries(1)
        pages(4).RaiseItemSelected(entry)
        Dim box As OptionCheckEdit = TestWindow.Find(Of OptionCheckEdit)(entry.Provider).First(Function(b) TypeOf b.Tweaker Is StickyKeysTweak)
        tweak = box.Tweaker
        Return box
    End Function

    <Fact>
    Public Sub SelectingAnEntryShowsItsPanel()
        Dim pages As ToolRibbonPage() = Nothing
        Using window As Form = OpenWindow(pages)
            Dim entry As ToolEntry = pages(3).Entries(0)
            pages(3).RaiseItemSelected(entry)
            Assert.Same(window, entry.Provider.FindForm())
            Assert.True(entry.Provider.IsActivated)
            Assert.True(entry.Provider.Items(0).Visible)
        End Using
    End Sub

    <Fact>
    Public Sub UndoRestoresAChangedTweak()
        Dim pages As ToolRibbonPage() = Nothing
        Using window As Form = OpenWindow(pages)
            Dim tweak As Interfaces.IBooleanTweaker = Nothing
            Dim box As OptionCheckEdit = SwitchOf(window, pages, tweak)
            Dim before As Boolean = tweak.Value
            box.Checked = Not box.Checked
            Assert.NotEqual(before, tweak.Value)
            ' Yes answers the undo confirmation; both the tweak and the switch must return to
            ' their starting value.
            Using answer As Timer = TestWindow.Answer(DialogResult.Yes)
                TestWindow.Click(window, "OnUndoClick")
            End Using
            Assert.Equal(before, tweak.Value)
            Assert.Equal(before, box.Checked)
        End Using
    End Sub

    <Fact>
    Public Sub ClosingWithChangesAndAnsweringNoRollsThemBack()
        Dim pages As ToolRibbonPage() = Nothing
        ' Not in a Using block, because answering No on close is expected to dispose the window,
        ' which the test then asserts.
        Dim window As Form = OpenWindow(pages)
        Dim tweak As Interfaces.IBooleanTweaker = Nothing
        Dim box As OptionCheckEdit = SwitchOf(window, pages, tweak)
        Dim before As Boolean = tweak.Value
        box.Checked = Not box.Checked
        Using answer As Timer = TestWindow.Answer(DialogResult.No)
            window.Close()
            TestWindow.Wait(300)
        End Using
        Assert.True(window.IsDisposed)
        Assert.Equal(before, tweak.Value)
        Assert.False(SettingsPersistence.HasModifications())
    End Sub
End Class

Public Class LicenceTests
    <Fact>
    Public Sub RefusedActivationLeavesTheTrialRunning()
        TestWindow.BuildPages()
        LicenseManager.Validate(False)
        Dim daysLeft As Integer = LicenseManager.TrialDaysLeft()
        ' Three calls in a row, each of which must return False within 10 seconds.
        For send As Integer = 1 To 3
            Dim answered As Diagnostics.Stopwatch = Diagnostics.Stopwatch.StartNew()
            Assert.False(LoginValidator.a("user", "order"))
            Assert.True(answered.Elapsed.TotalSeconds < 10, "send " & send & " waited " & answered.Elapsed.ToString())
        Next
        LicenseManager.Refresh(True)
        Assert.False(LicenseManager.IsActivated())
        Assert.False(LicenseManager.IsExpired())
        ' The refused attempts must leave the trial as it was: not activated, not expired, with
        ' the same positive number of days left.
        Assert.Equal(daysLeft, LicenseManager.TrialDaysLeft())
        Assert.True(daysLeft > 0)
    End Sub

    <Fact>
    Public Sub ExpiredTrialWithActivationRefusedEndsTheStart()
        Dim pages As ToolRibbonPage() = TestWindow.BuildPages()
        ' A trial start 60 days back is expected to count as expired.
        RegistrySettings.WriteClassValue(LicenseManager.TrialStartName, CInt(DateTime.Today.AddDays(-60).ToOADate()))
        Dim window As New MainForm(pages)
        Dim tried As Boolean = False
        Try
            Using answer As Timer = TestWindow.Answer(DialogResult.Yes,
            Sub(dialog)
                ' Only the HelpDialog is handled: the first tick fills every text field with
                ' "user" and presses accept once, and later ticks close the dialog.
                If TypeOf dialog IsNot HelpDialog Then Return
                If Not tried Then
                    tried = True
                    For Each field As DevExpress.XtraEditors.TextEdit In TestWindow.Find(Of DevExpress.XtraEditors.TextEdit)(dialog)
                        field.Text = "user"
                    Next
                    ' BeginInvoke posts the accept handler to the dialog's message queue, so it
                    ' runs after this tick returns, not inside it.
                    dialog.BeginInvoke(New MethodInvoker(Sub() GetType(HelpDialog).GetMethod("acceptBtn_Click", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(dialog, New Object() {Nothing, EventArgs.Empty})))
                Else
                    dialog.Close()
                End If
            End Sub)
            window.Show()
            TestWindow.Wait(1500)
        End Using
        Finally
            ' The trial start is set back to today even when the test fails, so later tests do not
            ' begin in an expired trial.
            RegistrySettings.WriteClassValue(LicenseManager.TrialStartName, CInt(DateTime.Today.ToOADate()))
        End Try
        Assert.True(tried)
        Assert.False(LicenseManager.IsActivated())
        Assert.True(window.IsDisposed OrElse Not window.Visible)
    End Sub
End Class
