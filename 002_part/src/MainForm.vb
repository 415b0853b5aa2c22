' The main ribbon window builds pages from the tool groups it is given and shows one tool entry at
' a time in a content panel, with a log panel docked beside it. Construction registers every
' runnable item so the taskbar shows progress while any of them runs, then restores the layout and
' window geometry. When the form is shown it checks the license, then a thread-pool worker reads a
' disk snapshot and creates the disk panels on the UI thread through Invoke. After that it sets a
' flag so the 500 ms timer starts pushing fresh snapshots into those panels. Closing can prompt
' about running tasks, unsaved settings and the trial, then saves geometry, the log and the
' layout.
Imports Tweaks
Imports System.Runtime.InteropServices
Imports Interfaces
Imports Localizator

Partial Friend NotInheritable Class MainForm
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm
    Implements Interfaces.ISaveable


#Region "Fields"
    Private Const MainDockPanelStateRegName As String = "MainDockPanelState"
    Private Const MainDockPanelWidthRegName As String = "MainDockPanelWidth"
    Private Const MainDockPanelHeightRegName As String = "MainDockPanelHeight"
    ''' <summary>
    ''' Shared flag read from the registry in OnFormShown, defaulting to False. OnFormClosing only
    ''' offers the trial dialog when it is True.
    ''' </summary>
    Private Shared mAdmin As Boolean
    ''' <summary>
    ''' Assigned once in the constructor, before InitControl iterates it. InitControl reads index 0
    ''' directly, so the array must hold at least one group.
    ''' </summary>
    Private ReadOnly mGroups As ToolRibbonPage()
    ''' <summary>
    ''' The entry whose provider currently fills ContentPanel. ShowEntry compares against it to skip
    ''' re-showing, and UpdateButtonStates presses only the button tagged with it.
    ''' </summary>
    Private mShownEntry As ToolEntry
    ''' <summary>
    ''' Created on the worker thread in LoadStartupPanels. It is then polled from the UI thread by
    ''' ApplySMARTData on every timer tick.
    ''' </summary>
    Private mSmartSource As SmartReaderSource
    ''' <summary>
    ''' Counts timer ticks. The license button only alternates its look while the count is 11 or
    ''' less, which is the first 11 ticks, about 5.5 seconds at 500 ms.
    ''' </summary>
    Private mSmartRefreshCounter As Integer
    ''' <summary>
    ''' One panel per Hdds entry of the startup snapshot. These are refreshed with each new snapshot
    ''' in ApplySMARTData.
    ''' </summary>
    Private mPartitions As ReportDetailView()
    Private mUsage As ItemDetailsPanel
    Private mVolume As DetailsForm()
    ''' <summary>
    ''' Filled only by LoadStartupPanels, one editor per snapshot entry. Its position i matches the
    ''' entry index used when it was created.
    ''' </summary>
    Private ReadOnly mPhysicalDisks As New List(Of EntryEditor)
    Private mMonitorControl As SingleItemPanel
    ''' <summary>
    ''' Set True only after every startup Invoke has returned. Until then ApplySMARTData returns at
    ''' once, so early timer ticks never touch the panel fields while they are still Nothing.
    ''' </summary>
    Private mNeedRefreshSMART As Boolean
#End Region

    ''' <summary>
    ''' Registry-backed, defaulting to True when nothing is stored. When False, OnFormClosing skips
    ''' every prompt and only runs its shutdown steps.
    ''' </summary>
    Friend Shared Property ConfirmExit As Boolean
        Get
            Return RegistrySettings.Read(StringDecoder.Decode("", 1), True)
        End Get
        Set(ByVal value As Boolean)
            RegistrySettings.Write(StringDecoder.Decode("", 2), value)
        End Set
    End Property

#Region "Ctors"
    ''' <summary>
    ''' InitializeComponent creates the designer controls first. mGroups is assigned before
    ''' InitControl because InitControl builds the ribbon from it.
    ''' </summary>
    Public Sub New(ByVal groups As ToolRibbonPage())
        MyBase.New()
        InitializeComponent()
        mGroups = groups
        InitControl()
        With Me
            .HelpButton = False
            .OpenFolderButton.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
            .DockController.LookAndFeel.SkinName = StringDecoder.Decode("", 7)
            .RibbonControl1.ColorScheme = DevExpress.XtraBars.Ribbon.RibbonControlColorScheme.Green
            .RibbonControl1.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonControlStyle.Office2010
            ' With AutoSaveLayoutToXml the ribbon layout is persisted to a file under
            ' ProductInfo.DataFolder.
            .RibbonControl1.AutoSaveLayoutToXmlPath = ProductInfo.DataFolder & StringDecoder.Decode("", 1)
            .RibbonControl1.AutoSaveLayoutToXml = True
            ' VB relaxed delegates allow the parameterless shared ShowActivation to handle
            ' ItemClick directly.
            AddHandler .ActivateButton.ItemClick, AddressOf ShowActivation
            ' The timer is enabled here, well before the SMART data exists. ApplySMARTData guards
            ' with mNeedRefreshSMART for that reason.
            .RefreshTimer.Interval = 500
            AddHandler .RefreshTimer.Tick, AddressOf OnRefreshTimerTick
            .RefreshTimer.Enabled = True
        End With

        ' UpdateLicenseButtons must follow LocalizeCaptions because in demo mode it overwrites the
        ' captions of ActivateButton and LicenseStatusButton.
        LocalizeCaptions()

        UpdateLicenseButtons()


        ' This replaces the title that InitControl formatted earlier.
        Text = StringDecoder.Decode("", 7)
        RegistrySettings.Write(StringDecoder.Decode("", 0), True)
    End Sub

#End Region

#Region " Fields "
    ''' <summary>
    ''' Cleared in OnFormClosing just before the geometry is saved.
    ''' </summary>
    Private _issaving As Boolean = True
    ''' <summary>
    ''' Flipped on each early timer tick so the license status button alternates between the
    ''' guarantee glyph and the warning caption.
    ''' </summary>
    Private _isamimating As Boolean = True
    ''' <summary>
    ''' The runnables that have raised Started but not yet Stopped. It drives the taskbar progress
    ''' state and the list of names in the closing warning.
    ''' </summary>
    Private ReadOnly mRunnings As New List(Of IRunable)
    ''' <summary>
    ''' Set by the exit buttons so that OnFormClosing skips all confirmation dialogs.
    ''' </summary>
    Private mCloseWithoutQuestions As Boolean
#End Region

#Region "ISaveable implementation"
    ''' <summary>
    ''' Writes the log to the same SecondaryDataFolder that InitControl loads it from.
    ''' </summary>
    Public Sub Save() Implements Interfaces.ISaveable.Save
        LogControl1.Save(ProductInfo.SecondaryDataFolder)
    End Sub
#End Region

#Region "Methods"
    ''' <summary>
    ''' Each caption is looked up through SG.Tr using a string key plus a numeric text id.
    ''' </summary>
    Private Sub LocalizeCaptions()
        ExitSubItem.Caption = SG.Tr(StringDecoder.Decode("", 2), 1068)
        ExitButton.Caption = SG.Tr(StringDecoder.Decode("", 2), 1069)
        ExitRestartExplorerButton.Caption = SG.Tr(StringDecoder.Decode("", 7), 1070)
        ExitLogOffButton.Caption = SG.Tr(StringDecoder.Decode("", 4), 1071)
        ExitRestartButton.Caption = SG.Tr(StringDecoder.Decode("", 1), 1072)
        UndoButton.Caption = SG.Tr(StringDecoder.Decode("", 8), 1073)
        RestorePointButton.Caption = SG.Tr(StringDecoder.Decode("", 4), 1074)
        SettingsButton.Caption = SG.Tr(StringDecoder.Decode("", 6), 1075)
        OpenFolderButton.Caption = SG.Tr(StringDecoder.Decode("", 7), 1076)
        ActivateButton.Caption = SG.Tr(StringDecoder.Decode("", 1), 1077)
        ActivateButton.Description = SG.Tr(StringDecoder.Decode("", 8), 1078)
        LicenseStatusButton.Caption = SG.Tr(StringDecoder.Decode("", 7), 1079)
        ' This is only the initial log caption. OnLogOverviewUpdated replaces it whenever the log
        ' reports a new status.
        LogDockPanel.Text = SG.Tr(StringDecoder.Decode("", 2), 1047)
    End Sub
    'Проводим инициализацию контрола, подключаем события, добавляем страницы
    Private Sub InitControl()
        With Me
            .RibbonController.LookAndFeel.SkinName = StringDecoder.Decode("", 7)
            ' The log is wired for overview updates, loaded from SecondaryDataFolder and
            ' registered as a notice listener, so NoticeDispatcher notices reach it.
            .LogControl1.AddOverviewUpdatedHandler(New System.EventHandler(AddressOf OnLogOverviewUpdated))
            .LogControl1.Load(ProductInfo.SecondaryDataFolder)
            NoticeDispatcher.AddListener(CType(.LogControl1, INoticeListener))

            ' The log panel starts hidden, without the dock hide animation.
            .LogDockPanel.HideImmediately()


            .Text = String.Format(StringDecoder.Decode("", 5),
                            StringDecoder.Decode("", 5), StringDecoder.Decode("", 7), StringDecoder.Decode("", 5))

            ' Loaded here and saved again in OnFormClosed, using the same DataFolder.
            LayoutStore.Load(ProductInfo.DataFolder)

            LicenseManager.AddStatusChangedHandler(New System.EventHandler(AddressOf OnLicenseStatusChanged))


            'Обязательно очищаем все вкладки, если вдруг были какие-то в дизайнере формы
            .RibbonControl1.Pages.Clear()


            'Базовая регистрация вспомогательных объектов
            For Each page As ToolRibbonPage In .mGroups
                ' A group with no items is neither added to the ribbon nor given an ItemSelected
                ' handler. Its entries are still scanned for runnables in the next loop.
                If page.Items.Count = 0 Then Continue For
                Me.RibbonControl1.Pages.Add(page)
                AddHandler page.ItemSelected, AddressOf OnItemSelected
                .RibbonControl1.Items.AddRange(page.Items.ToArray())
            Next

            'Регистрируем документы
            For Each page As ToolRibbonPage In .mGroups
                ' Every item of every entry in every group is checked, and only those implementing
                ' IRunable are tracked.
                For Each entry As ToolEntry In page.Entries
                    For Each item As BaseUserControl In entry.Provider.Items
                        Dim runable = TryCast(item, Interfaces.IRunable)
                        If runable Is Nothing Then Continue For
                        RegisterRunable(runable)
                    Next
                Next
            Next

            'Показываем первую вкладку
            If .mGroups(0).Entries.Count > 0 Then
                Dim page = .mGroups(0)
                ' Shows a first entry at startup by raising the page's selection, rather than
                ' calling ShowEntry directly.
                page.RaiseItemSelected(page.Entries(0))
            End If

            .ContentPanel.BackColor = ProductInfo.PanelColor

            AddHandler .Shown, AddressOf OnFormShown
            AddHandler .FormClosed, AddressOf OnFormClosed

            ' Geometry is restored before the form is first shown, so it opens at the saved size
            ' and position.
            LoadSizeAndLocation()


            .RibbonStatusBar1.AutoSize = False
            ' AutoSize is turned off first; otherwise the fixed 50 px height would not hold.
            .RibbonStatusBar1.Height = 50

            ' Started here and stopped in OnFormClosing. View requests from it arrive in
            ' OnViewRequested with the requested Type as sender.
            LogService.Start()
            RestoreDockPanelSize()
            LogService.AddViewRequestedHandler(New System.EventHandler(AddressOf OnViewRequested))
        End With
    End Sub

    ''' <summary>
    ''' The lambdas capture runable, so each handler updates the shared list for its own item. For
    ''' example, two items start and one stops: the count is 1, so the taskbar stays indeterminate.
    ''' A duplicate Started adds the item twice, and List.Remove drops only one copy per Stopped.
    ''' </summary>
    Private Sub RegisterRunable(ByVal runable As IRunable)
        AddHandler runable.Started,
            Sub(sender As Object, e As System.EventArgs)
                Try
                    mRunnings.Add(runable)
                    TaskbarProgress.SetProgressState(Me.Handle, ProgressState.Indeterminate)
                Catch ex As Exception
                    ErrorLogger.IgnoreError(ex)
                End Try
            End Sub
        AddHandler runable.Stopped,
            Sub(sender As Object, e As System.EventArgs)
                Try
                    ' Stopped can arrive after the form is disposed. Returning here avoids
                    ' touching Me.Handle on a dead window.
                    If Me.Disposing OrElse Me.IsDisposed Then Return
                    mRunnings.Remove(runable)
                    If mRunnings.Count = 0 Then
                        TaskbarProgress.SetProgressState(Me.Handle, ProgressState.NoProgress)
                    End If
                Catch ex As Exception
                    ErrorLogger.IgnoreError(ex)
                End Try
            End Sub
    End Sub


    ''' <summary>
    ''' Runs on a thread-pool thread by way of LoadSmartInfo. It takes one snapshot off the UI
    ''' thread, then builds each group of panels inside its own synchronous Invoke and sleeps 50 ms
    ''' between them. Each block has its own Try, so a failure is logged to the event log and the
    ''' later blocks still run. The disposal check before each Invoke stops it from marshalling onto
    ''' a closed form.
    ''' </summary>
    Private Sub LoadStartupPanels()
        mSmartSource = New SmartReaderSource()
        Dim data = mSmartSource.GetSnapshot()
        If Me.Disposing OrElse Me.IsDisposed Then Return
        Me.Invoke(New MethodInvoker(
            Sub()
                Try
                    ' The array is sized to the Hdds count. With two drives the captions get
                    ' suffixes built from index+1 (1 and 2); with one drive the suffix is an empty
                    ' string.
                    mPartitions = New ReportDetailView(data.Hdds().Length - 1) {}
                    For i = 0 To data.Hdds().Length - 1
                        Dim index = i
                        Dim panel = New ReportDetailView(data, index)
                        mPartitions(i) = panel
                        Dim entry = New ToolEntry(New StackPanel(New BaseUserControl() {panel}),
                                                  StringDecoder.Decode("", 6),
                                                  String.Format(SG.Tr(StringDecoder.Decode("", 4), 1036),
                                                                If(data.Hdds().Length > 1, String.Concat(StringDecoder.Decode("", 1), index + 1), "")),
                                                  SG.Tr(StringDecoder.Decode("", 6), 1037),
                                                  False)
                        ' Startup entries always go onto the ribbon's first page. The page's last
                        ' item is added to the ribbon's item list so that UpdateButtonStates can
                        ' see it.
                        Dim page = DirectCast(RibbonControl1.Pages(0), ToolRibbonPage)
                        page.AddEntry(entry)
                        RibbonControl1.Items.Add(page.Items(page.Items.Count - 1))
                    Next
                Catch ex As Exception
                    ErrorLogger.LogToEventLog(ex)
                End Try
            End Sub))
        ' The pause between Invoke calls lets the UI thread handle pending messages while the
        ' panels are being built.
        System.Threading.Thread.Sleep(50)

        If Me.Disposing OrElse Me.IsDisposed Then Return
        Me.Invoke(New MethodInvoker(
            Sub()
                Try
                    mUsage = New ItemDetailsPanel(data)
                    Dim entry = New ToolEntry(New StackPanel(New BaseUserControl() {mUsage}),
                                              StringDecoder.Decode("", 7),
                                              SG.Tr(StringDecoder.Decode("", 5), 1038),
                                              SG.Tr(StringDecoder.Decode("", 6), 1039),
                                              False)
                    Dim page = DirectCast(RibbonControl1.Pages(0), ToolRibbonPage)
                    page.AddEntry(entry)
                    RibbonControl1.Items.Add(page.Items(page.Items.Count - 1))
                Catch ex As Exception
                    ErrorLogger.LogToEventLog(ex)
                End Try
            End Sub))
        System.Threading.Thread.Sleep(50)

        If Me.Disposing OrElse Me.IsDisposed Then Return
        Me.Invoke(New MethodInvoker(
            Sub()
                Try
                    ' All volumes share one StackPanel and one entry. With no volumes no entry is
                    ' added, and mVolume stays Nothing.
                    If data.DiskInformations().Length > 0 Then
                        Dim items = New BaseUserControl(data.DiskInformations().Length - 1) {}
                        mVolume = New DetailsForm(data.DiskInformations().Length - 1) {}
                        For i = 0 To data.DiskInformations().Length - 1
                            Dim sensor = New DetailsForm(data, i)
                            mVolume(i) = sensor
                            items(i) = sensor
                        Next
                        Dim entry = New ToolEntry(New StackPanel(items),
                                                  StringDecoder.Decode("", 2),
                                                  StringDecoder.Decode("", 5),
                                                  SG.Tr(StringDecoder.Decode("", 7), 1040),
                                                  False)
                        Dim page = DirectCast(RibbonControl1.Pages(0), ToolRibbonPage)
                        page.AddEntry(entry)
                        RibbonControl1.Items.Add(page.Items(page.Items.Count - 1))
                    End If
                Catch ex As Exception
                    ErrorLogger.LogToEventLog(ex)
                End Try
            End Sub))
        System.Threading.Thread.Sleep(50)

        If Me.Disposing OrElse Me.IsDisposed Then Return
        Me.Invoke(New MethodInvoker(
            Sub()
                Try
                    ' Each entry gets its own editor and ribbon entry. The caption number is added
                    ' only when the snapshot has more than one Hdds element.
                    If data.GetEntries().Length > 0 Then
                        For i = 0 To data.GetEntries().Length - 1
                            ' mPhysicalDisks(i) finds the editor just added because this is the
                            ' only place the list grows and it starts empty.
                            mPhysicalDisks.Add(New EntryEditor(data, i))
                            Dim entry = New ToolEntry(New StackPanel(New BaseUserControl() {mPhysicalDisks(i)}),
                                                      StringDecoder.Decode("", 4),
                                                      String.Format(SG.Tr(StringDecoder.Decode("", 2), 1041),
                                                                    If(data.Hdds().Length > 1, String.Concat(StringDecoder.Decode("", 0), i + 1), "")),
                                                      SG.Tr(StringDecoder.Decode("", 6), 1042),
                                                      False)
                            Dim page = DirectCast(RibbonControl1.Pages(0), ToolRibbonPage)
                            page.AddEntry(entry)
                            RibbonControl1.Items.Add(page.Items(page.Items.Count - 1))
                        Next
                    End If
                Catch ex As Exception
                    ErrorLogger.LogToEventLog(ex)
                End Try
            End Sub))
        System.Threading.Thread.Sleep(50)


        If Me.Disposing OrElse Me.IsDisposed Then Return
        Me.Invoke(New MethodInvoker(
            Sub()
                Try
                    mMonitorControl = New SingleItemPanel(data)
                    ' This provider is passed directly, not wrapped in a StackPanel like the
                    ' others.
                    Dim entry = New ToolEntry(mMonitorControl,
                                              StringDecoder.Decode("", 8),
                                              SG.Tr(StringDecoder.Decode("", 7), 1043),
                                              SG.Tr(StringDecoder.Decode("", 2), 1044),
                                              False)
                    Dim page = DirectCast(RibbonControl1.Pages(0), ToolRibbonPage)
                    page.AddEntry(entry)
                    RibbonControl1.Items.Add(page.Items(page.Items.Count - 1))
                Catch ex As Exception
                    ErrorLogger.LogToEventLog(ex)
                End Try
            End Sub))
        If Me.Disposing OrElse Me.IsDisposed Then Return
        ' Invoke is synchronous, so every block has run by now. If one of them failed and left its
        ' field Nothing, the first refresh throws inside ApplySMARTData, and its handler then
        ' stops the timer.
        mNeedRefreshSMART = True

    End Sub

    ''' <summary>
    ''' Uses its own SmartReader and refreshes each drive in turn. Only drives whose SMART data is
    ''' correct get an entry, numbered one after another. For drives 0, 1 and 2 with drive 1
    ''' failing, captions 1 and 2 go to drives 0 and 2. The lambda reads number during the
    ''' synchronous Invoke, before it is incremented, and index is a per-iteration copy.
    ''' </summary>
    Private Sub LoadSmartDisks()
        Dim reader = New HDDObserver.Implementation.SmartReader()
        reader.Init()
        Try
            Dim number = 1
            For i = 0 To reader.HddCount - 1
                Dim index = i
                reader.Refresh(i)
                If reader.IsSmartCorrect Then
                    Me.Invoke(New MethodInvoker(
                        Sub()
                            Dim entry = New ToolEntry(New StackPanel(New BaseUserControl() {New DiskItem(reader, index)}),
                                                      StringDecoder.Decode("", 7),
                                                      String.Format(SG.Tr(StringDecoder.Decode("", 5), 1045), number),
                                                      SG.Tr(StringDecoder.Decode("", 4), 1046),
                                                      True)
                            Dim page = DirectCast(RibbonControl1.Pages(0), ToolRibbonPage)
                            page.AddEntry(entry)
                            RibbonControl1.Items.Add(page.Items(page.Items.Count - 1))
                        End Sub))
                    number += 1
                End If
            Next
        Catch ex As Exception
            ErrorLogger.LogToEventLog(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Runs on the UI thread on every timer tick and pulls a fresh snapshot into every startup
    ''' panel. Any exception disables the timer for good and reports the error, so the panels then
    ''' stop updating.
    ''' </summary>
    Private Sub ApplySMARTData()
        Try
            If Not mNeedRefreshSMART Then Return
            Dim snapshot = Me.mSmartSource.GetSnapshot()
            For Each panel In mPartitions
                panel.RefreshFromSource(snapshot)
            Next

            mUsage.LoadRecord(snapshot)
            For Each disk In mPhysicalDisks
                disk.ShowEntry(snapshot.GetEntries())
            Next
            mMonitorControl.SetItemData(snapshot)
        Catch ex As Exception
            RefreshTimer.Enabled = False
            ErrorLogger.ReportError(ex)
        End Try
    End Sub
    ''' <summary>
    ''' A status of 0 and a status of 1 each have a fixed caption. Any other value is formatted into
    ''' a caption, for example 5 gives the 1049 text with 5 filled in.
    ''' </summary>
    Private Sub OnLogOverviewUpdated(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim status = LogControl1.GetStatus()
        Select Case status
            Case 0
                LogDockPanel.Text = SG.Tr(StringDecoder.Decode("", 3), 1047)
            Case 1
                LogDockPanel.Text = SG.Tr(StringDecoder.Decode("", 6), 1048)
            Case Else
                LogDockPanel.Text = String.Format(SG.Tr(StringDecoder.Decode("", 4), 1049), status)
        End Select


    End Sub
    ''' <summary>
    ''' Finds the first entry, across all groups, whose ViewType equals the requested Type, then
    ''' returns after that first match either way. If ShowEntry succeeds, it pumps messages, starts
    ''' the provider's first item when it is runnable and the provider is enabled, and selects that
    ''' page. With no match nothing happens.
    ''' </summary>
    Private Sub OnViewRequested(ByVal sender As Object, ByVal e As EventArgs)


        ' DirectCast throws if the sender is not a Type.
        Dim viewType As Type = DirectCast(sender, Type)
        Dim runable As Interfaces.IRunable
        For Each page As ToolRibbonPage In mGroups
            For Each entry As ToolEntry In page.Entries
                If entry.ViewType Is viewType Then
                    If ShowEntry(entry) Then
                        Application.DoEvents()
                        runable = TryCast(entry.Provider.Items(0), Interfaces.IRunable)
                        If runable IsNot Nothing AndAlso entry.Provider.Enabled Then
                            runable.StartRun()
                        End If
                        RibbonControl1.SelectedPage = page
                    End If
                    Return
                End If
            Next
        Next



    End Sub

    'Восстанавливаем последний размер и полжение панели
    Private Sub RestoreDockPanelSize()
        Try
            ' When nothing is stored the panel gets 930 by 170. Any failure is logged, and the
            ' designer size stays.
            Dim width = RegistrySettings.Read(StringDecoder.Decode("", 6), 930)
            Dim height = RegistrySettings.Read(StringDecoder.Decode("", 6), 170)
            LogDockPanel.Size = New Size(width, height)
        Catch ex As Exception
            ErrorLogger.LogToEventLog(ex)
        End Try
    End Sub

    Private Sub OnLicenseStatusChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        UpdateLicenseButtons()
    End Sub

    ''' <summary>
    ''' There are three states. Demo mode shows both buttons with demo captions. An activated
    ''' license hides both. Otherwise both are shown with their localized captions, which the timer
    ''' then overrides for the status button.
    ''' </summary>
    Private Sub UpdateLicenseButtons()
        If ProductInfo.IsDemoMode Then
            ActivateButton.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
            LicenseStatusButton.Visibility = DevExpress.XtraBars.BarItemVisibility.Always

            LicenseStatusButton.Caption = SG.Tr(StringDecoder.Decode("", 0), 1050)
            ActivateButton.Caption = SG.Tr(StringDecoder.Decode("", 4), 1051)
            Return
        ElseIf LicenseManager.IsActivated() Then
            ActivateButton.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
            LicenseStatusButton.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
            Return
        Else
            ActivateButton.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
            LicenseStatusButton.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
            Return
        End If
    End Sub
    ''' <summary>
    ''' The order matters. The license is checked first and may quit the application. Then come the
    ''' first-run welcome, the background SMART load, a one-time scaling prompt and an optional
    ''' timing notice. Exceptions are reported instead of breaking the Shown event.
    ''' </summary>
    Private Sub OnFormShown(ByVal sender As Object, ByVal e As System.EventArgs)

        Try
            LicenseManager.Refresh(True)
            ' If the license is expired and the activation path does not end with OK, the
            ' application exits before any disk data loads.
            If LicenseManager.IsExpired() AndAlso Not AskForActivation() Then
                Application.Exit()
                Return
            End If

            If Not Me.LogControl1.IsHandleCreated Then
                Me.LogControl1.EnsureHandle()
            End If

            ' When this registry flag is not yet set, an info message and the welcome are shown,
            ' and then a flag is written so this block is skipped next time.
            mAdmin = RegistrySettings.Read(StringDecoder.Decode("", 4), False)
            If Not mAdmin Then
                MessageBoxHelper.ShowInfo(SG.Tr(StringDecoder.Decode("", 2), 1052))
                ShowWelcome()
                RegistrySettings.Write(StringDecoder.Decode("", 1), True)
            End If


            ' Queued so the UI thread returns immediately. The worker then builds the panels
            ' through Invoke.
            System.Threading.ThreadPool.QueueUserWorkItem(AddressOf LoadSmartInfo)

            Using g = Me.CreateGraphics()
                Dim dpi = g.DpiX
                ' Only above 96 DPI, for example 120 or 144. The flag is written whether the user
                ' answers Yes or No, so the question appears at most once.
                If dpi > 96 Then


                    If Not RegistrySettings.Read(StringDecoder.Decode("", 7), False) Then

                        If MessageBoxHelper.ShowQuestion(String.Format(SG.Tr(StringDecoder.Decode("", 7), 2580), StringDecoder.Decode("", 8))) = DialogResult.Yes Then
                            Dim info = New ProcessStartInfo(StringDecoder.Decode("", 7), StringDecoder.Decode("", 5))
                            info.UseShellExecute = True

                            Process.Start(info)
                        End If

                        RegistrySettings.Write(StringDecoder.Decode("", 1), True)

                    End If
                End If
            End Using



            ' Only when the lowercased machine name matches a stored value, it posts a notice with
            ' the milliseconds elapsed since Startup.StartTime.
            If Environment.MachineName.ToLower = StringDecoder.Decode("", 4) Then
                NoticeDispatcher.Notify(New Notice("Activated",
                                                    Severity.Information,
                                                    StringDecoder.Decode("", 5),
                                                    String.Format(StringDecoder.Decode("", 3), (Now - Startup.StartTime).TotalMilliseconds)))
            End If

            Me.Activate()
            Return
        Catch ex As Exception
            ErrorLogger.ReportError(ex)
        End Try
    End Sub


    'Выполняем все длительные действия с SMART в пуле потоков
    Private Sub LoadSmartInfo()
        ' Two separate Try blocks mean a failure while building the startup panels still lets the
        ' SMART disk entries load.
        Try
            LoadStartupPanels()
        Catch ex As Exception
            ErrorLogger.ReportError(ex)
        End Try

        Try
            LoadSmartDisks()
        Catch ex As Exception
            ErrorLogger.ReportError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' LaunchWelcome runs under AppState.RunWithMessage with a localized wait text. A failure is
    ''' reported rather than thrown.
    ''' </summary>
    Private Shared Sub ShowWelcome()


        Try

            AppState.RunWithMessage(Nothing, SG.Tr(StringDecoder.Decode("", 5), 1053), AddressOf LaunchWelcome)
        Catch ex As Exception
            ErrorLogger.ReportError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' AndAlso short-circuits, so this returns True only when the product is not activated, no
    ''' trial days are left, the user answers Yes, and the help dialog returns OK. For example, with
    ''' 3 days left it returns False without prompting.
    ''' </summary>
    Private Shared Function AskForActivation() As Boolean
        If Not LicenseManager.IsActivated() AndAlso LicenseManager.TrialDaysLeft() <= 0 AndAlso
           MessageBoxHelper.ShowQuestion(SG.Tr(StringDecoder.Decode("", 6), 1056)) = System.Windows.Forms.DialogResult.Yes AndAlso
           HelpDialog.ShowModal() = DialogResult.OK Then
            Return True
        End If
        Return False
    End Function


    ''' <summary>
    ''' The registry root keys are closed first. Then the log, the unselected items list and the
    ''' layout are written to their folders.
    ''' </summary>
    Private Sub OnFormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs)
        Microsoft.Win32.Registry.ClassesRoot.Close()
        Microsoft.Win32.Registry.CurrentUser.Close()
        Microsoft.Win32.Registry.LocalMachine.Close()
        Microsoft.Win32.Registry.Users.Close()
        Microsoft.Win32.Registry.CurrentConfig.Close()

        'Сохраняем 
        Me.LogControl1.Save(ProductInfo.SecondaryDataFolder)
        Scaners.Base.UnselectedItems.GetDefault(ProductInfo.DataFolder).Save()
        LayoutStore.Save(ProductInfo.DataFolder)
    End Sub

    ''' <summary>
    ''' An entry whose provider is not yet activated is shown under a wait message. The exception is
    ''' a highlighted entry in demo mode, which goes straight to ShowEntry so its about dialog
    ''' appears without the wait message.
    ''' </summary>
    Private Sub OnItemSelected(ByVal sender As Object, ByVal e As ItemSelectedEventArgs)
        Try
            If Not e.Entry.Provider.IsActivated Then
                If Not e.Entry.IsHighlighted OrElse Not ProductInfo.IsDemoMode Then
                    AppState.RunWithMessage(Me, SG.Tr(StringDecoder.Decode("", 4), 1057), Sub() ShowEntry(e.Entry))
                    Return
                End If
            End If
            ShowEntry(e.Entry)
        Catch ex As Exception
            ErrorLogger.ReportError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Returns True when the entry is shown, or was already shown. It returns False when demo mode
    ''' blocks a highlighted entry or when an exception is reported.
    ''' </summary>
    Private Function ShowEntry(ByVal entry As ToolEntry) As Boolean
        Try
            If entry.IsHighlighted AndAlso ProductInfo.IsDemoMode Then
                Dim about As New AboutForm(entry.Caption)
                about.ShowDialog()
                UpdateButtonStates()
                Return False
            ElseIf Me.mShownEntry Is entry Then
                Return True
            End If

            ' mShownEntry is updated before UpdateButtonStates, so the new entry's button is the
            ' one drawn pressed.
            Me.mShownEntry = entry
            entry.Provider.HeaderText = entry.Caption & entry.Description
            UpdateButtonStates()
            ' Lets the ribbon repaint before the content swap, which may be slow.
            System.Windows.Forms.Application.DoEvents()
            ' Controls.Clear only detaches the previous provider without disposing it, so each
            ' provider can be shown again later.
            ContentPanel.Controls.Clear()
            entry.Provider.Size = ContentPanel.ClientSize
            entry.Provider.Location = New Point(0, 0)
            entry.Provider.Dock = DockStyle.Fill
            ContentPanel.Controls.Add(entry.Provider)
            System.Windows.Forms.Application.DoEvents()
            ' ActivateItems and RefreshItems run only after the provider is docked and laid out in
            ' ContentPanel.
            entry.Provider.ActivateItems()
            entry.Provider.RefreshItems()
        Catch ex As Exception
            ErrorLogger.ReportError(ex)
            Return False
        End Try

        Return True
    End Function
    ''' <summary>
    ''' A button is pressed exactly when its Tag is the shown entry. Buttons of any other type in
    ''' the ribbon's items are ignored.
    ''' </summary>
    Private Sub UpdateButtonStates()
        For i = 0 To RibbonControl1.Items.Count - 1
            Dim button = TryCast(RibbonControl1.Items.Item(i), DevExpress.XtraBars.BarButtonItem)
            If button IsNot Nothing Then button.Down = (button.Tag Is Me.mShownEntry)
        Next
    End Sub
    ''' <summary>
    ''' Prompts run only when ConfirmExit is True and no exit button set mCloseWithoutQuestions.
    ''' Declining a prompt sets e.Cancel and returns before the shutdown steps.
    ''' </summary>
    Private Sub OnFormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs)

        If ConfirmExit AndAlso Not mCloseWithoutQuestions Then


            ' A copy, so Stopped events removing items during the prompt do not change the names
            ' being listed.
            Dim actives = mRunnings.ToArray


            If actives.Length > 0 Then
                Dim warnings = String.Concat(actives(0).RunableName, StringDecoder.Decode("", 1))
                If actives.Length > 1 Then
                    ' For items A, B and C, A and B are joined with one separator, the other
                    ' separator and C are appended, then the closing text. A single item gets only
                    ' its name plus a suffix.
                    Dim attachment = String.Join(StringDecoder.Decode("", 0), (From act In actives
                                                                              Take actives.Length - 1
                                                                              Select act.RunableName))

                    attachment = String.Concat(attachment, StringDecoder.Decode("", 5), actives(actives.Length - 1).RunableName)

                    warnings = String.Concat(attachment, StringDecoder.Decode("", 2))
                End If

                If MessageBoxHelper.ShowQuestion(warnings) <> System.Windows.Forms.DialogResult.Yes Then
                    e.Cancel = True
                    Return
                End If
            End If


            If SettingsPersistence.HasModifications() Then
                ' Yes keeps the changes. No restores and then clears them. Cancel aborts the
                ' close.
                Dim result = MessageBoxHelper.ShowWithButtons(SG.Tr(StringDecoder.Decode("", 3), 1059), MessageBoxButtons.YesNoCancel)
                If result = DialogResult.Cancel Then
                    e.Cancel = True
                    Return
                End If
                If result = DialogResult.No Then
                    SettingsPersistence.RestoreAll()
                    SettingsPersistence.Clear()
                End If
            End If


            Dim noPotion = Not mAdmin
            ' The trial dialog shows only when mAdmin is True, the product is not activated, and
            ' it is not in demo mode. It displays the remaining trial days.
            If Not noPotion AndAlso Not LicenseManager.IsActivated() AndAlso Not ProductInfo.IsDemoMode Then
                Dim notifiy = String.Format(SG.Tr(StringDecoder.Decode("", 5), 1058),
                                            LicenseManager.TrialDaysLeft())

                Dim trial = New TrialDialog(notifiy)
                trial.ShowDialog()
            End If
        End If
        ' Reached on every close that was not cancelled, including exits that skip the prompts.
        LogService.Stop()
        _issaving = False
        SaveSizeAndLocation()

        ' Sends the shell an association-changed notification with ID-list flags and no items.
        SHChangeNotify(ShellNotifier.ShellChangeEvent.AssociationChanged, ShellNotifier.ShellChangeFlags.IdList, IntPtr.Zero, IntPtr.Zero)
    End Sub
    ''' <summary>
    ''' Position and size are saved only in the Normal state, so maximized bounds never overwrite
    ''' them. The state is saved unless minimized, so a form closed while minimized reopens in its
    ''' previous state.
    ''' </summary>
    Private Sub SaveSizeAndLocation()
        If Me.WindowState = FormWindowState.Normal Then
            RegistrySettings.Write(StringDecoder.Decode("", 3), Me.Location.X)
            RegistrySettings.Write(StringDecoder.Decode("", 1), Me.Location.Y)
            RegistrySettings.Write(StringDecoder.Decode("", 3), Me.Width)
            RegistrySettings.Write(StringDecoder.Decode("", 2), Me.Height)
        End If

        If Me.WindowState <> FormWindowState.Minimized Then
            RegistrySettings.Write(StringDecoder.Decode("", 5), Me.WindowState)
        End If

        RegistrySettings.Write(StringDecoder.Decode("", 7), LogDockPanel.Visibility)
        RegistrySettings.Write(StringDecoder.Decode("", 4), LogDockPanel.Size.Width)
        RegistrySettings.Write(StringDecoder.Decode("", 3), LogDockPanel.Size.Height)
        ' FlushAll pushes every pending registry write out before the form closes.
        RegistrySettings.FlushAll()
    End Sub

    ''' <summary>
    ''' With nothing stored the form opens Normal at 938 by 663, at (50, 50). When the saved state
    ''' is not Normal, the stored bounds are ignored.
    ''' </summary>
    Private Sub LoadSizeAndLocation()
        Try
            Me.WindowState = RegistrySettings.Read(StringDecoder.Decode("", 7), FormWindowState.Normal)
            If Me.WindowState = FormWindowState.Normal Then
                Me.Width = RegistrySettings.Read(StringDecoder.Decode("", 3), 938)
                Me.Height = RegistrySettings.Read(StringDecoder.Decode("", 8), 663)
                Me.Location = New Point(RegistrySettings.Read(StringDecoder.Decode("", 8), 50),
                                        RegistrySettings.Read(StringDecoder.Decode("", 2), 50))
            End If
        Catch ex As Exception
            ErrorLogger.LogToEventLog(ex)
        End Try
    End Sub

    Private Sub OnSettingsClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs)
        Dim settings As New SettingsForm()
        settings.ShowDialog()
    End Sub
    ''' <summary>
    ''' The info message appears only after RunWithMessage returns without throwing. A failure is
    ''' reported instead.
    ''' </summary>
    Private Sub OnRestorePointClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs)
        If MessageBoxHelper.ShowQuestion(SG.Tr(StringDecoder.Decode("", 5), 1061)) = System.Windows.Forms.DialogResult.Yes Then
            Try
                AppState.RunWithMessage(Nothing, StringDecoder.Decode("", 8), AddressOf LaunchRestore)
                MessageBoxHelper.ShowInfo(SG.Tr(StringDecoder.Decode("", 1), 1062))
            Catch ex As Exception
                ErrorLogger.ReportError(ex)
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Unlike the No answer on closing, this restores the settings without clearing the record of
    ''' modifications.
    ''' </summary>
    Private Sub OnUndoClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs)
        If MessageBoxHelper.ShowQuestion(SG.Tr(StringDecoder.Decode("", 0), 1063)) = System.Windows.Forms.DialogResult.Yes Then
            SettingsPersistence.RestoreAll()
        End If
    End Sub

    ''' <summary>
    ''' Close still runs OnFormClosing, but with the flag set only its shutdown steps run.
    ''' </summary>
    Private Sub OnExitClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs)
        mCloseWithoutQuestions = True

        Me.Close()
    End Sub
    Private Sub OnExitRestartExplorerClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs)
        mCloseWithoutQuestions = True
        ' The exit mode is recorded before Close is requested.
        ExitService.SetMode(ExitMode.RestartExplorer)

        Me.Close()
    End Sub
    Private Sub OnExitLogOffClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs)
        mCloseWithoutQuestions = True
        ExitService.SetMode(ExitMode.LogOff)
        Me.Close()
    End Sub
    Private Sub OnExitRestartClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs)
        mCloseWithoutQuestions = True
        ExitService.SetMode(ExitMode.Restart)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Demo mode leads to the support contact; otherwise the help dialog opens modally.
    ''' </summary>
    Private Shared Sub ShowActivation()
        If ProductInfo.IsDemoMode Then
            ContactSupport()
            Return
        End If
        HelpDialog.ShowModal()
    End Sub

    ''' <summary>
    ''' It tries a mail link first, then opens the contact page through explorer.exe, and if both
    ''' fail it shows the address in a message.
    ''' </summary>
    Private Shared Sub ContactSupport()
        Try
            Process.Start("mailto:support@contact.example")
        Catch
            Try
                Process.Start("explorer.exe", "https://www.contact.example/index.php?mo=contacts&ac=index")
            Catch
                MessageBoxHelper.ShowInfo(String.Format(SG.Tr(StringDecoder.Decode("", 4), 1064),
                                                "https://www.contact.example/index.php?mo=contacts&ac=index"))
            End Try
        End Try
    End Sub

    ''' <summary>
    ''' Once the product is fully licensed, the status button is cleared on each tick. Otherwise,
    ''' for the first 11 ticks, odd ticks show the guarantee glyph with no caption and even ticks
    ''' show the warning with a demo or days-left caption. Tick 11 is odd, so the button is left on
    ''' the guarantee glyph.
    ''' </summary>
    Private Sub OnRefreshTimerTick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ApplySMARTData()
        mSmartRefreshCounter += 1

        If Not ProductInfo.IsDemoMode AndAlso LicenseManager.IsActivated() Then
            LicenseStatusButton.Glyph = Nothing
            LicenseStatusButton.Caption = Nothing
            Return
        End If

        If mSmartRefreshCounter <= 11 Then
            If _isamimating Then
                LicenseStatusButton.Caption = Nothing
                LicenseStatusButton.Glyph = ResourceImages.GetImage("Pics/Guaranty.png")
            Else
                LicenseStatusButton.Glyph = ResourceImages.GetImage("Pics/Warning.png")
                LicenseStatusButton.Caption = If(ProductInfo.IsDemoMode, SG.Tr(StringDecoder.Decode("", 8), 1065),
                                String.Format(SG.Tr(StringDecoder.Decode("", 2), 1066), LicenseManager.TrialDaysLeft()))
            End If
            _isamimating = Not _isamimating
        End If
    End Sub
    Private Sub OnLicenseStatusClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs)
        ShowActivation()
    End Sub
    Private Sub OnPanelMouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
    End Sub

    ''' <summary>
    ''' Starts hh.exe with an argument formatted from the executable's directory.
    ''' </summary>
    Private Sub OnHelpButtonClicked(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs)
        Try
            Dim startupDirectory = System.IO.Path.GetDirectoryName(Application.ExecutablePath)
            Dim arguments As String = String.Format(StringDecoder.Decode("", 6), startupDirectory)
            Process.Start("hh.exe", arguments)
        Catch ex As Exception
            ErrorLogger.ReportError(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Opens Explorer with parameters formatted from the executable's directory.
    ''' </summary>
    Private Sub OnOpenFolderClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs)
        Try
            Dim startupDirectory As String = System.IO.Path.GetDirectoryName(Application.ExecutablePath)

            Dim parameters As String = String.Format(StringDecoder.Decode("", 3), startupDirectory)
            Process.Start("Explorer.exe", parameters)
        Catch ex As Exception
            ErrorLogger.ReportError(ex)
        End Try
    End Sub

    Private Sub OnStatusItemClick(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
#End Region

#Region "Shell"
    ''' <summary>
    ''' P/Invoke declaration for the shell change notification used when closing.
    ''' </summary>
    <DllImport("shell32.dll", EntryPoint:="SHChangeNotify", CharSet:=CharSet.Auto)>
    Private Shared Sub SHChangeNotify(ByVal eventId As UInteger,
                                      ByVal flags As UInteger,
                                      ByVal item1 As IntPtr,
                                      ByVal item2 As IntPtr)
    End Sub
#End Region

#Region "Link processing"
    ''' <summary>
    ''' Pumps messages so the wait message can paint, then opens the formatted file through
    ''' ShellLauncher.
    ''' </summary>
    Private Shared Sub LaunchWelcome()
        Application.DoEvents()
        Dim f = New ShellLauncher() With {.Operation = ShellLauncher.Open, .File = String.Format(StringDecoder.Decode("", 1), StringDecoder.Decode("", 5), StringDecoder.Decode("", 2))}
        f.Start()
    End Sub

    ''' <summary>
    ''' Runs inside RunWithMessage from OnRestorePointClick, so the wait message stays up while the
    ''' restore point is created.
    ''' </summary>
    Private Shared Sub LaunchRestore()
        Dim f = New RestorePointCreator(String.Format(StringDecoder.Decode("", 1), StringDecoder.Decode("", 5), StringDecoder.Decode("", 5)))
        f.Launch()
    End Sub
#End Region

End Class
