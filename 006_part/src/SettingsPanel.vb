' The panel has two views that share one area: a tree of program entries filled through the
' ShellIntegration helper, and a set of cleanup and toggle buttons. It switches between them by
' changing which of the tree and SmartLauncherPanelControl is visible and enabled.
' OpenApplicationFolder rebuilds the tree on load and after each successful startup-entry action.
' The button view takes its enabled states partly from that tree through IsInFavorites, so it
' reflects whatever the last rebuild loaded. Each user-facing string comes from Localizator.SG.Tr
' by numeric id, and two toggle buttons keep their on/off state in their caption text.
Imports System.IO
Imports System.Runtime.CompilerServices
Imports System.Runtime.InteropServices
Imports Interfaces

Public NotInheritable Class SettingsPanel

    ''' <summary>
    ''' Built in the constructor and attached to the tree. Its two items reuse the open-folder and
    ''' delete logic of the bar buttons.
    ''' </summary>
    Private ReadOnly cms As System.Windows.Forms.ContextMenuStrip
    ''' <summary>
    ''' Assigned before InitializeComponent, so it already exists when the designer code runs and
    ''' when Load calls OpenApplicationFolder.
    ''' </summary>
    Private chm As ShellIntegration

    ''' <summary>
    ''' Makes a late-bound call to the WScript.Shell COM object and returns its shortcut object,
    ''' which is not yet written to disk. The caller casts it to IWshShortcut, sets the target and
    ''' must call Save. The attributes expose the method to COM with a BSTR parameter and an
    ''' IDispatch result.
    ''' </summary>
    <DispId(1002)>
    Public Function CreateShortcut(<[In], MarshalAs(UnmanagedType.BStr)> ByVal PathLink As String) As <MarshalAs(UnmanagedType.IDispatch)> Object
        Return CreateObject("WScript.Shell").CreateShortcut(PathLink)
    End Function

#Region " Init "

    ''' <summary>
    ''' The helper is created first, then the designer controls, then the menu and bar settings, and
    ''' LocalizeInternal runs last so the captions it sets are not overwritten afterwards.
    ''' </summary>
    Public Sub New()

        'СОЗДАЕМ ОБЪЕКТЫ
        chm = New ShellIntegration()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.

        LauncherOptimizeTweaksDeselectAllPictureEdit.Image = ResourceImages.GetImage("")
        SmartLauncherPictureEdit.Image = ResourceImages.GetImage("")

        'КОНТЕКСТНОЕ (ПРАВОЕ) МЕНЮ С ГЛАВНОГО ЭКРАНА
        cms = New System.Windows.Forms.ContextMenuStrip()

        'НЕКОТОРЫЕ СВОЙСТВА
        cms.ImageScalingSize = New System.Drawing.Size(24, 24)
        'ДОБАВЛЯЕМ ПУНКТЫ МЕНЮ
        cms.Items.Add(Localizator.SG.Tr("", 1243), ResourceImages.GetImage(""), New System.EventHandler(AddressOf ОткрытьПапкуВыделенногоПриложенияToolStripMenuItem_Click))
        ' The handler wraps the menu's plain EventArgs for the delete routine, which never reads
        ' its e parameter.
        cms.Items.Add(Localizator.SG.Tr("", 1221), ResourceImages.GetImage(""), New System.EventHandler(AddressOf УдалитьToolStripMenuItem_Click))
        SmartLauncherApplication.ContextMenuStrip = cms

        ' These three settings stop users from rearranging or customizing the bars at run time.
        BarManager.AllowQuickCustomization = False
        BarManager.AllowCustomization = False
        BarManager.ShowFullMenus = False

        OpenApplicationFolderBarButtonItem.Glyph = ResourceImages.GetImage("")
        DeleteApplicationBarButtonItem.Glyph = ResourceImages.GetImage("")


        'ПАНЕЛЬ, НА КОТОРОЙ РАСПОЛОЖЕНЫ ПРОГРАММЫ
        SmartLauncherPanelControl.AutoScroll = True

        'ВЫЗЫВАЕМ ПРОЦЕДУРУ ЛОКАЛИЗАЦИИ
        LocalizeInternal()
    End Sub

#End Region

#Region " Localization "

    ''' <summary>
    ''' Runs once, from the constructor. It sets the toggle captions to ids 1525 and 1523, the "off"
    ''' texts that EnableQuickLaunchButton_Click and EnableToolbarsLockButton_Click compare against.
    ''' A first click therefore takes the "turn on" branch unless the button view has resynced them
    ''' first.
    ''' </summary>
    Private Sub LocalizeInternal()

        SmartLauncherApplicationsBarMain.BarName = Localizator.SG.Tr("", 1081)
        SmartLauncherApplicationsBarMain.Text = Localizator.SG.Tr("", 1081)
        OpenApplicationFolderBarButtonItem.Caption = Localizator.SG.Tr("", 1243)
        DeleteApplicationBarButtonItem.Caption = Localizator.SG.Tr("", 1221)

        HelpBar.BarName = Localizator.SG.Tr("", 1252)
        HelpBar.Text = Localizator.SG.Tr("", 1252)
        GetCHMHelpFromRegistryButtonItem.Caption = Localizator.SG.Tr("", 1539)
        DeleteCHMHelpEntryFromRegistryButtonItem.Caption = Localizator.SG.Tr("", 1540)

        colProgramFriendlyName.Caption = Localizator.SG.Tr("", 1541)
        colProgramClassName.Caption = Localizator.SG.Tr("", 1542)

        StandaloneMainMenuBar.BarName = Localizator.SG.Tr("", 1252)
        StandaloneMainMenuBar.Text = Localizator.SG.Tr("", 1252)

        RightPanelGroupControlAppSettings.Text = Localizator.SG.Tr("", 1543)

        CleanIECachesButton.Text = Localizator.SG.Tr("", 1544)
        CleanBrowserHistoriesButton.Text = Localizator.SG.Tr("", 1545)
        CleanRecyclersButton.Text = Localizator.SG.Tr("", 1546)
        CleanTempFoldersButton.Text = Localizator.SG.Tr("", 1547)
        CleanFileRecentHistoriesButton.Text = Localizator.SG.Tr("", 1548)

        LocalPanelGroupControlIconsSettings.Text = Localizator.SG.Tr("", 1549)

        SmartLauncherTaskbarGroupBox.Text = Localizator.SG.Tr("", 1550)
        EnableQuickLaunchButton.Text = Localizator.SG.Tr("", 1525)
        EnableToolbarsLockButton.Text = Localizator.SG.Tr("", 1523)

        SmartCreatorGroupBoxGroup.Text = Localizator.SG.Tr("", 1551)
        AccessToFoldersButton.Text = Localizator.SG.Tr("", 1552)

        OptimizationGroupBox.Text = Localizator.SG.Tr("", 1553)
        AvoidFakeAlertsButton.Text = Localizator.SG.Tr("", 1554)
        AvoidFakeAlertsProcessesControl.Text = Localizator.SG.Tr("", 1555)

        SecurityGroupBox.Text = Localizator.SG.Tr("", 1556)
        DisableWinPCareCenterButton.Text = Localizator.SG.Tr("", 1557)
        DisableWinPCareCenterOnSystemStartButton.Text = Localizator.SG.Tr("", 1558)

        WindowsReenableGroupBox.Text = Localizator.SG.Tr("", 1559)
        EnableSmartLauncherAutorunButton.Text = Localizator.SG.Tr("", 1560)
        EnableTroubleshootingToolsAutorunButton.Text = Localizator.SG.Tr("", 1561)

    End Sub

#End Region

    ''' <summary>
    ''' TryCast yields Nothing here because the menu passes a plain EventArgs, and the delete
    ''' routine does not use that argument.
    ''' </summary>
    Private Sub УдалитьToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs)
        DeleteApplicationBarButtonItem_ItemClick(sender, TryCast(e, DevExpress.XtraBars.ItemClickEventArgs))
    End Sub

#Region " Launcher Panel Events "

    ''' <summary>
    ''' Fills the tree as soon as the panel loads, so the tree view is the view shown first.
    ''' </summary>
    Private Sub SettingsPanel_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        OpenApplicationFolder()
    End Sub

    ''' <summary>
    ''' Deletion is enabled when any of the three registry-key columns of the focused node is
    ''' non-empty. For example, ProgramKeySubKey "HKEY_CURRENT_USER" with the other two columns
    ''' empty still enables it. A Nothing node leaves the button as it was.
    ''' </summary>
    Private Sub SmartLauncherApplication_FocusedNodeChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraTreeList.FocusedNodeChangedEventArgs)
        If e.Node IsNot Nothing Then

            ' These are late-bound Object-to-String comparisons, in which a Nothing cell value
            ' compares equal to "".
            If e.Node.GetValue("ProgramKeyName") = "" AndAlso e.Node.GetValue("ProgramKeyValueName") = "" AndAlso
               e.Node.GetValue("ProgramKeySubKey") = "" Then

                DeleteApplicationBarButtonItem.Enabled = False
            Else
                DeleteApplicationBarButtonItem.Enabled = True
            End If

        End If
    End Sub

#End Region

#Region " Tasks Events "

#Region " Smart Creator Events "

    Private Sub OpenApplicationFolderBarButtonItem_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs)
        OpenApplicationFolder()
    End Sub

#End Region

    Private Sub ОткрытьПапкуВыделенногоПриложенияToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs)
        OpenApplicationFolder()
    End Sub

    ''' <summary>
    ''' Shows and enables the tree and hides the button panel, then clears the tree and refills it.
    ''' BeginUpdate holds repaints until the whole rebuild is done. EndUpdate is also called in the
    ''' Catch, so a failure partway through still leaves a partly filled tree that repaints
    ''' normally, and the error is only logged.
    ''' </summary>
    Private Sub OpenApplicationFolder()
        Try
            SmartLauncherPanelControl.Visible = False
            SmartLauncherPanelControl.Enabled = False
            SmartLauncherApplication.Visible = True
            SmartLauncherApplication.Enabled = True

            SmartLauncherApplication.BeginUpdate()

            SmartLauncherApplication.Nodes.Clear()

            'НАЙДЕМ ПАПКУ, В КОТОРОЙ ХРАНИТСЯ ER И WINDOWS (С НЕЯ БУДЕТ НАЧИНАТЬСЯ ПУТЬ ДО ПАПКИ)
            Dim WindowsMainFolder As String = Directory.GetParent(Environment.SystemDirectory).ToString

            ' Only one entry is built from WindowsMainFolder, for example C:\Windows\Program Files
            ' (Games). The others are used as written: root-relative, or in one case a full c:\
            ' path.
            Dim ProgramsPaths As String() = {"\Program Files", "c:\Program Files (x86)", "\Program Files (x86)",
                                             "\Utils", "\Utils", "\Program Files (Utils)",
                                             "\Games", "\Games", WindowsMainFolder + "\Program Files (Games)",
                                             "\Documents and Settings"}

            'ДОБАВЛЯЕМ СЕМЕЙСТВО ПО ИМЕНИ ПАПКИ ДОЛЖНОГО ХРАНИТЬСЯ ПРИЛОЖЕНИЕ
            chm.AddProgramFolders(SmartLauncherApplication, "AppPath", "ProgramFolder", "ProgramFriendlyName", ProgramsPaths, 0)

            'ДОБАВЛЯЕМ СЕМЕЙСТВО ПО ИМЕНИ ПАПКИ ДОЛЖНОГО ХРАНИТЬСЯ ПРИЛОЖЕНИЕ: ПЕРЕЙДИ К ПУТИ В РЕЕСТРЕ
            chm.AddProgramFolders(SmartLauncherApplication, "AppPath", "ProgramFolder", "ProgramFriendlyName", ProgramsPaths, 10)

            chm.AddProgramFolders(SmartLauncherApplication, "", "", "", ProgramsPaths, 2)
            chm.AddProgramFolders(SmartLauncherApplication, "", "", "", ProgramsPaths, 2)
            chm.AddProgramFolders(SmartLauncherApplication, "", "", "", ProgramsPaths, 1)
            chm.AddRegisteredApplications(SmartLauncherApplication, "", Localizator.SG.Tr("", 1516), 4)

            'ДОБАВЛЯЕМ СЕМЕЙСТВО ПРИЛОЖЕНИЙ ПО РАСШИРЕНИЮ: СКРИПТ
            chm.AddStartupValues(SmartLauncherApplication, Localizator.SG.Tr("", 1517), 5, DirectoryImageList)

            'ДОБАВЛЯЕМ СЕМЕЙСТВО ПРИЛОЖЕНИЙ ПО РАСШИРЕНИЮ: СКРИПТ ИЗ ПАПКИ РАСПОЛОЖЕНИЯ
            chm.AddStartupValues(SmartLauncherApplication, "", Localizator.SG.Tr("", 1518), 6, DirectoryImageList)

            ' ExpandAll runs before EndUpdate so all nodes open in the same single repaint.
            SmartLauncherApplication.ExpandAll()
            SmartLauncherApplication.EndUpdate()
        Catch ex As Exception
            SmartLauncherApplication.EndUpdate()
            ErrorLogger.LogToEventLog(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Does nothing without a focused node, then asks for confirmation. The prompt places the
    ''' node's friendly name between two localized fragments. The node is removed from the tree only
    ''' if the registry call returns without throwing; on an exception it stays and the error is
    ''' logged.
    ''' </summary>
    Private Sub DeleteApplicationBarButtonItem_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs)
        If SmartLauncherApplication.FocusedNode Is Nothing Then Exit Sub

        If MessageBox.Show(Localizator.SG.Tr("", 1519) & SmartLauncherApplication.FocusedNode.GetValue("ProgramFriendlyName") & Localizator.SG.Tr("", 1520),
                           Localizator.SG.Tr("", 1521), MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = DialogResult.Yes Then

            Try

                ' A non-empty ProgramKeyName selects the registry path, and an empty one goes to
                ' DeleteUnregisteredEntry.
                If SmartLauncherApplication.FocusedNode.GetValue("ProgramKeyName") <> "" Then

                    ' The hive is chosen from the node's ProgramKeySubKey text. HKEY_CLASSES_ROOT
                    ' passes ProgramKeyName, while HKEY_CURRENT_USER passes ProgramKeyValueName.
                    ' Any other text matches no case, so no registry call is made, but the node is
                    ' still removed at the end.
                    Select Case SmartLauncherApplication.FocusedNode.GetValue("ProgramKeySubKey").ToString

                        Case "HKEY_CLASSES_ROOT"
                            chm.DeleteRegistration(Microsoft.Win32.Registry.ClassesRoot, SmartLauncherApplication.FocusedNode.GetValue("ProgramKeyName"))
                        Case "HKEY_CURRENT_USER"
                            chm.DeleteRegistration(Microsoft.Win32.Registry.CurrentUser, SmartLauncherApplication.FocusedNode.GetValue("ProgramKeyValueName"))

                    End Select

                Else : chm.DeleteUnregisteredEntry(SmartLauncherApplication.FocusedNode.GetValue("ProgramKeyName"))


                End If
                SmartLauncherApplication.Nodes.Remove(SmartLauncherApplication.FocusedNode)
            Catch ex As Exception
                ErrorLogger.LogToEventLog(ex)
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Does nothing but switch back to the tree view and rebuild it.
    ''' </summary>
    Private Sub GetCHMHelpFromRegistryButtonItem_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs)
        OpenApplicationFolder()
    End Sub

    ''' <summary>
    ''' Switches to the button view and sets each button's Enabled state from the current tree and
    ''' from chm. A button is disabled when its item already exists. For example, if any entry's
    ''' AppPath expands to %windir%\Temp, DisableWinPCareCenterOnSystemStartButton is disabled. The
    ''' tree is not rebuilt here, so these states reflect the last OpenApplicationFolder call.
    ''' </summary>
    Private Sub DeleteCHMHelpEntryFromRegistryButtonItem_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs)

        Try
            SmartLauncherPanelControl.Visible = True
            SmartLauncherPanelControl.Enabled = True
            SmartLauncherApplication.Visible = False
            SmartLauncherApplication.Enabled = False

            EnableTroubleshootingToolsAutorunButton.Enabled = Not IsInFavorites("explorer.exe")
            EnableSmartLauncherAutorunButton.Enabled = Not chm.IsInStartup()
            DisableWinPCareCenterOnSystemStartButton.Enabled = Not IsInFavorites("%windir%\Temp")
            DisableWinPCareCenterButton.Enabled = Not IsInFavorites("%appdata%\Mozilla\Firefox")
            AvoidFakeAlertsProcessesControl.Enabled = Not chm.IsInStartup("")
            AvoidFakeAlertsButton.Enabled = Not chm.IsInStartup("birthdayreminder")

            ' Resyncs the lock toggle caption with the real taskbar state, so the caption test in
            ' EnableToolbarsLockButton_Click picks the correct direction.
            If chm.IsTaskbarLocked Then
                EnableToolbarsLockButton.Text = Localizator.SG.Tr("", 1522)
            Else : EnableToolbarsLockButton.Text = Localizator.SG.Tr("", 1523)
            End If

            ' Resyncs the quick-launch caption with chm.IsInStartup called without arguments, the
            ' same property that EnableQuickLaunchButton_Click sets.
            If chm.IsInStartup Then
                EnableQuickLaunchButton.Text = Localizator.SG.Tr("", 1524)
            Else : EnableQuickLaunchButton.Text = Localizator.SG.Tr("", 1525)
            End If

        Catch ex As Exception
            ErrorLogger.LogToEventLog(ex)
        End Try


    End Sub

    ''' <summary>
    ''' Checks only the second tree level, the children of each root node; root nodes and deeper
    ''' levels are not compared. Both sides have their environment variables expanded and are
    ''' lower-cased. For example, with windir set to C:\Windows, a child AppPath of C:\WINDOWS\temp
    ''' matches "%windir%\Temp". It returns on the first match and returns False for an empty tree.
    ''' </summary>
    Private Function IsInFavorites(ByVal path As String) As Boolean

        For i As Int16 = 0 To SmartLauncherApplication.Nodes.Count - 1

            For k As Int16 = 0 To SmartLauncherApplication.Nodes.Item(i).Nodes.Count - 1

                Dim TestValue As String = Environment.ExpandEnvironmentVariables(SmartLauncherApplication.Nodes.Item(i).Nodes.Item(k).GetValue("AppPath"))

                If TestValue.ToLower = Environment.ExpandEnvironmentVariables(path).ToLower Then

                    Return True
                End If

            Next
        Next

        Return False

    End Function


#End Region

#Region " Windows Events "

    ''' <summary>
    ''' Each cleanup button calls one chm method and then shows its own message under the shared
    ''' caption 1527. Nothing here checks a result or catches an exception from chm.
    ''' </summary>
    Private Sub CleanRecyclersButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        chm.CleanRecycleBin()
        MessageBox.Show(Localizator.SG.Tr("", 1529), Localizator.SG.Tr("", 1527), MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub CleanTempFoldersButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        chm.CleanUserTemp()
        ' User temp is cleaned before Windows temp, and one message covers both.
        chm.CleanWindowsTemp()
        MessageBox.Show(Localizator.SG.Tr("", 1528), Localizator.SG.Tr("", 1527), MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub CleanIECachesButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        chm.CleanInternetCache()
        MessageBox.Show(Localizator.SG.Tr("", 1531), Localizator.SG.Tr("", 1527), MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub CleanBrowserHistoriesButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        chm.CleanHistory()
        MessageBox.Show(Localizator.SG.Tr("", 1530), Localizator.SG.Tr("", 1527), MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub CleanFileRecentHistoriesButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        chm.CleanRecentFiles()
        MessageBox.Show(Localizator.SG.Tr("", 1526), Localizator.SG.Tr("", 1527), MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ''' <summary>
    ''' Only when AddStartupEntry returns True does it rebuild the tree so the new entry appears,
    ''' show message 1533 and clear the sender's Checked property through late binding. On False
    ''' nothing changes.
    ''' </summary>
    Private Sub EnableTroubleshootingToolsAutorunButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If chm.AddStartupEntry("", Localizator.SG.Tr("", 1532), "", "") = True Then
            OpenApplicationFolder()
            MessageBox.Show(Localizator.SG.Tr("", 1533), Localizator.SG.Tr("", 1527), MessageBoxButtons.OK, MessageBoxIcon.Information)
            sender.Checked = False

        End If
    End Sub

    ''' <summary>
    ''' This and the following handlers repeat the same pattern; they differ only in the arguments
    ''' passed to AddStartupEntry.
    ''' </summary>
    Private Sub AvoidFakeAlertsButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If chm.AddStartupEntry("") = True Then
            OpenApplicationFolder()
            MessageBox.Show(Localizator.SG.Tr("", 1533), Localizator.SG.Tr("", 1527), MessageBoxButtons.OK, MessageBoxIcon.Information)
            sender.Checked = False
        End If
    End Sub

    Private Sub DisableWinPCareCenterButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If chm.AddStartupEntry("", Localizator.SG.Tr("", 1535), "", "") = True Then
            OpenApplicationFolder()
            MessageBox.Show(Localizator.SG.Tr("", 1533), Localizator.SG.Tr("", 1527), MessageBoxButtons.OK, MessageBoxIcon.Information)
            sender.Checked = False
        End If

    End Sub

    Private Sub DisableWinPCareCenterOnSystemStartButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If chm.AddStartupEntry("", Localizator.SG.Tr("", 1534), "", "") = True Then
            OpenApplicationFolder()
            MessageBox.Show(Localizator.SG.Tr("", 1533), Localizator.SG.Tr("", 1527), MessageBoxButtons.OK, MessageBoxIcon.Information)
            sender.Checked = False
        End If
    End Sub

    Private Sub AvoidFakeAlertsProcessesControl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Takes the single-argument form with a fixed service-style name, like the single-argument
        ' call in AvoidFakeAlertsButton_Click.
        If chm.AddStartupEntry("wpcsvc") = True Then
            OpenApplicationFolder()
            MessageBox.Show(Localizator.SG.Tr("", 1533), Localizator.SG.Tr("", 1527), MessageBoxButtons.OK, MessageBoxIcon.Information)
            sender.Checked = False

        End If
    End Sub

    Private Sub EnableSmartLauncherAutorunButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Uses the argument-free AddStartupEntry form. A successful call rebuilds the tree but
        ' does not refresh the button view's enabled states.
        If chm.AddStartupEntry() = True Then
            OpenApplicationFolder()
            MessageBox.Show(Localizator.SG.Tr("", 1533), Localizator.SG.Tr("", 1527), MessageBoxButtons.OK, MessageBoxIcon.Information)
            sender.Checked = False

        End If
    End Sub

#End Region

    ''' <summary>
    ''' Creates a shortcut in the user's SendTo folder that points to the chosen folder and is named
    ''' after its last path segment. For example, D:\Tools\Portable produces SendTo\Portable.lnk.
    ''' Through WScript, an existing shortcut of that name is opened and overwritten on Save.
    ''' Failures are logged and no message is shown.
    ''' </summary>
    Private Sub ChooseFolderToAddFileFolder(ByVal sender As System.Object, ByVal e As System.EventArgs)

        appFolderFileBrowser.Description = Localizator.SG.Tr("", 1536)
        If appFolderFileBrowser.ShowDialog() = Windows.Forms.DialogResult.OK Then

            Try
                Dim folder As String = appFolderFileBrowser.SelectedPath
                ' For a drive root such as D:\ this returns an empty name, which gives a file
                ' named just ".lnk".
                Dim foldername As String = IO.Path.GetFileName(folder)

                Dim sendtoFolder As String = Environment.GetFolderPath(Environment.SpecialFolder.SendTo).ToString

                Dim lnk As IWshShortcut

                lnk = CType(CreateShortcut(sendtoFolder + "\" + foldername + ".lnk"), IWshShortcut)

                With lnk
                    .TargetPath = folder
                    .Save()
                End With

                MessageBox.Show(Localizator.SG.Tr("", 1537), Localizator.SG.Tr("", 1527), MessageBoxButtons.OK, MessageBoxIcon.Information)
            Catch ex As Exception
                ErrorLogger.LogToEventLog(ex)
            End Try
        End If

    End Sub

    ''' <summary>
    ''' The caption is the toggle's state. If it equals text 1523 the taskbar is locked and the
    ''' caption flips to 1522; otherwise it is unlocked and the caption flips back. This works only
    ''' while the caption matches chm.IsTaskbarLocked, which LocalizeInternal and the button view
    ''' set.
    ''' </summary>
    Private Sub EnableToolbarsLockButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If EnableToolbarsLockButton.Text = Localizator.SG.Tr("", 1523) Then
            chm.IsTaskbarLocked = True
            EnableToolbarsLockButton.Text = Localizator.SG.Tr("", 1522)
            MessageBox.Show(Localizator.SG.Tr("", 1533), Localizator.SG.Tr("", 1527), MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            chm.IsTaskbarLocked = False
            EnableToolbarsLockButton.Text = Localizator.SG.Tr("", 1523)
            MessageBox.Show(Localizator.SG.Tr("", 1538), Localizator.SG.Tr("", 1527), MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

    ''' <summary>
    ''' Uses the same caption-as-state scheme with texts 1525 and 1524, but the property set is
    ''' chm.IsInStartup. Enabling shows message 1533 and disabling shows 1538.
    ''' </summary>
    Private Sub EnableQuickLaunchButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If EnableQuickLaunchButton.Text = Localizator.SG.Tr("", 1525) Then
            chm.IsInStartup = True
            EnableQuickLaunchButton.Text = Localizator.SG.Tr("", 1524)
            MessageBox.Show(Localizator.SG.Tr("", 1533), Localizator.SG.Tr("", 1527), MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            chm.IsInStartup = False
            EnableQuickLaunchButton.Text = Localizator.SG.Tr("", 1525)
            MessageBox.Show(Localizator.SG.Tr("", 1538), Localizator.SG.Tr("", 1527), MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

End Class
