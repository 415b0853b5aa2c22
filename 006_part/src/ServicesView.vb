' Shows the system's services in the list view slvwMain and lets the user refresh them, start or
' stop them, change their start type, delete them and open their executable's path. The
' constructor sets skin, mode buttons, fixed bars and captions. BuildMenus, the IIconEditor.Init
' entry, creates the loader, builds the context menu and glyphs, and fills the list. Every service
' action sends the shared AppConstants.ProcessWorkClass and the selected row's text to
' AppConstants.RunServiceAction, and edits that row in place when the returned string matches one
' translated string. The two mode buttons switch that shared value and reload the list.
Imports System.ServiceProcess
Imports DevExpress.XtraEditors.Controls

Public Class ServicesView
    Implements IIconEditor

#Region "Свойства"

    ''' <summary>
    ''' Context menu built in BuildMenus and attached to slvwMain; it stays Nothing until BuildMenus
    ''' has run.
    ''' </summary>
    Private popmenListProcess As System.Windows.Forms.ContextMenuStrip
    ''' <summary>
    ''' Created in BuildMenus. RefreshList uses it, so a RefreshList before BuildMenus throws
    ''' NullReferenceException, which RefreshList catches and logs.
    ''' </summary>
    Private m_serviceLoader As FileListLoader

#End Region

#Region "Инициализация"
    Public Sub New()
        InitializeComponent()
        Me.barControllerMain.LookAndFeel.SkinName = "$Theme_Main$"
        ' The mode buttons appear only outside demo mode. The Simple border marks Basic as the
        ' current mode, the same border state menModeBasic_ItemClick sets.
        If Not ProductInfo.IsDemoMode Then
            menModeBasic.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
            menModeAdvanced.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
            menModeBasic.Border = BorderStyles.Simple
            menModeAdvanced.Border = BorderStyles.NoBorder
        End If
        ' Панельку приклеим
        barManMain.AllowQuickCustomization = False
        barManMain.AllowCustomization = False
        barManMain.ShowFullMenus = False
        ' Captions are set here, so the view is translated before the host calls Init.
        ApplyLocalizedText()
    End Sub

    ''' <summary>
    ''' The loader is created first because RefreshList, called near the end, needs it. One Try
    ''' covers every step, so an exception from any image or caption lookup is logged and skips the
    ''' rest, including filling the list and enabling the timer.
    ''' </summary>
    Public Sub BuildMenus() Implements IIconEditor.Init
        Try
            m_serviceLoader = New FileListLoader
            ' Resize
            AddHandler Me.Resize, AddressOf ResizeMyControlsServices
            ' Setup menu popup voice for ListView control -------------------------------
            popmenListProcess = New System.Windows.Forms.ContextMenuStrip()
            popmenListProcess.ImageScalingSize = New System.Drawing.Size(24, 24)
            ' Each item is bound here to its handler, so what an item does comes from this
            ' pairing, not from its caption key. The fourth item, for example, runs popmenStart,
            ' which calls barbtnRun_ItemClick and starts the service.
            popmenListProcess.Items.Add(Localizator.SG.Tr("$Run$", 1243), ResourceImages.GetImage("$RunImage$"), AddressOf popmenRefresh)
            popmenListProcess.Items.Add(Localizator.SG.Tr("$Browse$", 1813), ResourceImages.GetImage("$BrowseImage$"), AddressOf popmenRefreshSelected)
            popmenListProcess.Items.Add(Localizator.SG.Tr("$GoogleThis$", 1694), ResourceImages.GetImage("$GoogleImage$"), AddressOf popmenFindInGoogle)
            popmenListProcess.Items.Add(Localizator.SG.Tr("$DisableProperty$", 1814), ResourceImages.GetImage("$DisablePropertyImage$"), AddressOf popmenStart)
            popmenListProcess.Items.Add(Localizator.SG.Tr("$EnableProperty$", 1815), ResourceImages.GetImage("$EnablePropertyImage$"), AddressOf popmenStop)
            popmenListProcess.Items.Add(Localizator.SG.Tr("$Delete$", 1786), ResourceImages.GetImage("$DeleteImage$"), AddressOf popmenStartTypeAuto)
            popmenListProcess.Items.Add(Localizator.SG.Tr("$StartTypeManual$", 1778), ResourceImages.GetImage("$StartTypeManualImage$"), AddressOf popmenStartTypeManual)
            popmenListProcess.Items.Add(Localizator.SG.Tr("$StartTypeDisabled$", 1779), ResourceImages.GetImage("$StartTypeDisabledImage$"), AddressOf popmenStartTypeDisabled)
            popmenListProcess.Items.Add(Localizator.SG.Tr("$DeleteService$", 1307), ResourceImages.GetImage("$DeleteServiceImage$"), AddressOf popmenDelete)
            ' From here on, right-clicking the list shows these nine items.
            slvwMain.ContextMenuStrip = popmenListProcess
            barbtnRefresh.Glyph = ResourceImages.GetImage("$RunImage$")
            barbtnFindInGoogle.Glyph = ResourceImages.GetImage("$EnableImage$")
            barbtnOpenFolder.Glyph = ResourceImages.GetImage("$DisablePropertyImage$")
            barbtnRun.Glyph = ResourceImages.GetImage("$DeleteImage$")
            barbutStop.Glyph = ResourceImages.GetImage("$DisablePropertyImage$")
            menStartTypeAuto.Glyph = ResourceImages.GetImage("$DeleteImage$")
            menStartTypeManual.Glyph = ResourceImages.GetImage("$DiskImage$")
            menStartTypeDisabled.Glyph = ResourceImages.GetImage("$RunImage$")
            barbtnDelete.Glyph = ResourceImages.GetImage("$DisablePropertyImage$")
            barsubTweaks.Glyph = ResourceImages.GetImage("$EjectImage$")
            ' Fills the list and selects its first row before the timer is enabled.
            RefreshList()
            Me.timRefresh.Enabled = True
        Catch ex As Exception
            ErrorLogger.LogToEventLog(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Plain pass-through to m_isLoaded. Nothing in this class sets it, so its value comes only
    ''' from whoever uses the IIconEditor interface.
    ''' </summary>
    Public Property IsLoaded() As Boolean Implements IIconEditor.IsInitialized
        Get
            Return m_isLoaded
        End Get
        Set(ByVal value As Boolean)
            m_isLoaded = value
        End Set
    End Property
    Private m_isLoaded As Boolean
#End Region

#Region "Локализация"
    ''' <summary>
    ''' Reassigns every caption from Localizator.SG.Tr, so calling it again simply overwrites the
    ''' text in place. It does not touch the context-menu items, which get their text once in
    ''' BuildMenus.
    ''' </summary>
    Public Sub ApplyLocalizedText() Implements IIconEditor.ApplyLocalization
        lblDescription.Text = Localizator.SG.Tr("$ClickBar$", 1822)
        colservice.Text = Localizator.SG.Tr("$Service$", 1251)
        ColHeadStatus.Text = Localizator.SG.Tr("$StatusCaption$", 1295)
        ColHeadStartType.Text = Localizator.SG.Tr("$Starttype$", 1788)
        ColHeadUser.Text = Localizator.SG.Tr("$User$", 1823)
        ColHeadAccount.Text = Localizator.SG.Tr("$Account$", 1824)
        ColHeadBin.Text = Localizator.SG.Tr("$BinCaption$", 1223)
        ColHeadParameters.Text = Localizator.SG.Tr("$Parameters$", 1825)
        ColHeadCaption.Text = Localizator.SG.Tr("$Description$", 1741)
        ColHeadId.Text = Localizator.SG.Tr("$Id$", 1826)
        barMainMenu.BarName = Localizator.SG.Tr("$Menus$", 1081)
        barMainMenu.Text = Localizator.SG.Tr("$WindowMenu$", 1081)
        barbtnRefresh.Caption = Localizator.SG.Tr("$RefreshTweaks$", 1243)
        barbtnFindInGoogle.Caption = Localizator.SG.Tr("$RunTweaksfromMenu$", 1694)
        barbtnOpenFolder.Caption = Localizator.SG.Tr("$DisableTweaksfromMenu$", 1827)
        barbtnRun.Caption = Localizator.SG.Tr("$EnableTweaks$", 1814)
        barbutStop.Caption = Localizator.SG.Tr("$DeleteTweaksfromMenu$", 1815)
        menStartTypeAuto.Caption = Localizator.SG.Tr("$Pause$", 1786)
        menStartTypeManual.Caption = Localizator.SG.Tr("$StopTweaks$", 1778)
        menStartTypeDisabled.Caption = Localizator.SG.Tr("$RestartMe$", 1779)
        barbtnDelete.Caption = Localizator.SG.Tr("$ListofFiles$", 1307)
        barsubTweaks.Caption = Localizator.SG.Tr("$Tweaks$", 1828)
        barbtnRefreshStates.Caption = Localizator.SG.Tr("$BasicClassMode$", 1829)
        barbtnRefreshSelected.Caption = Localizator.SG.Tr("$AdvancedClassMode$", 1813)
        barToolBar.BarName = Localizator.SG.Tr("$Toolbar$", 1252)
        barToolBar.Text = Localizator.SG.Tr("$FileMenu$", 1252)
        menModeBasic.Caption = Localizator.SG.Tr("$Options$", 1099)
        menModeAdvanced.Caption = Localizator.SG.Tr("$Advanced$", 1830)
        barbtnPause.Caption = Localizator.SG.Tr("$Delete$", 1815)
        menInfoAboutTool.Caption = Localizator.SG.Tr("$About$", 1264)
        barbtnProperties.Caption = Localizator.SG.Tr("$PropertiesTweaks$", 1829)
        barbtnProps.Caption = Localizator.SG.Tr("$Props$", 1813)
        barMainMenuBasic.BarName = Localizator.SG.Tr("$Main$", 1252)
        barMainMenuBasic.Text = Localizator.SG.Tr("$View$", 1252)
        barBar1.BarName = Localizator.SG.Tr("$Process1$", 1081)
        barBar1.Text = Localizator.SG.Tr("$Services$", 1081)
        barMainMenuAdvanced.BarName = Localizator.SG.Tr("$Tool$", 1252)
        barMainMenuAdvanced.Text = Localizator.SG.Tr("$Standart$", 1252)
    End Sub

#End Region

#Region "Обработчики клавиатуры"

    ''' <summary>
    ''' Each popmen wrapper forwards a context-menu click to a bar handler. TryCast of the plain
    ''' EventArgs the menu passes gives Nothing, so the bar handlers get e = Nothing. None of them
    ''' read e except to pass it on to slvwMain_SelectedIndexChanged, which ignores it.
    ''' </summary>
    Private Sub popmenDelete(ByVal sender As System.Object, ByVal e As System.EventArgs)
        barbtnDelete_ItemClick(sender, TryCast(e, DevExpress.XtraBars.ItemClickEventArgs))
    End Sub

    Private Sub popmenStartTypeDisabled(ByVal sender As System.Object, ByVal e As System.EventArgs)
        menStartTypeDisabled_ItemClick(sender, TryCast(e, DevExpress.XtraBars.ItemClickEventArgs))
    End Sub

    Private Sub popmenStartTypeManual(ByVal sender As System.Object, ByVal e As System.EventArgs)
        menStartTypeManual_ItemClick(sender, TryCast(e, DevExpress.XtraBars.ItemClickEventArgs))
    End Sub

    Private Sub popmenStartTypeAuto(ByVal sender As System.Object, ByVal e As System.EventArgs)
        menStartTypeAuto_ItemClick(sender, TryCast(e, DevExpress.XtraBars.ItemClickEventArgs))
    End Sub

    Private Sub popmenStop(ByVal sender As System.Object, ByVal e As System.EventArgs)
        barbutStop_ItemClick(sender, TryCast(e, DevExpress.XtraBars.ItemClickEventArgs))
    End Sub

    Private Sub popmenStart(ByVal sender As System.Object, ByVal e As System.EventArgs)
        barbtnRun_ItemClick(sender, TryCast(e, DevExpress.XtraBars.ItemClickEventArgs))
    End Sub

    Private Sub popmenFindInGoogle(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Column 4 is compared with a translated string, and the launch happens only when they
        ' differ.
        If slvwMain.SelectedItems.Count = 0 Then Exit Sub
        If slvwMain.SelectedItems(0).SubItems(4).Text <> Localizator.SG.Tr("$Pause$", 1034) Then
            Try
                ' The path comes from column 3 through ExecutablePathResolver. Any failure to
                ' start the process is swallowed without logging.
                System.Diagnostics.Process.Start("$Process$", "$Explorer$" & ExecutablePathResolver.ResolveExecutablePath(slvwMain.SelectedItems(0).SubItems(3).Text))
            Catch
            End Try
        End If
    End Sub

    Private Sub popmenRefreshSelected(ByVal sender As System.Object, ByVal e As System.EventArgs)
        barbtnRefreshSelected_ItemClick(sender, TryCast(e, DevExpress.XtraBars.ItemClickEventArgs))
    End Sub

    Private Sub popmenRefresh(ByVal sender As System.Object, ByVal e As System.EventArgs)
        RefreshList()
    End Sub

    ''' <summary>
    ''' Column 3 takes the width the other columns leave free in pnBack. The sum starts at a
    ''' 120-pixel reserve and adds columns 0 to Count-3, skipping 3, so the last two columns are not
    ''' counted. With 9 columns and widths 150, 80, 80, 100, 100, 100 for columns 0, 1, 2, 4, 5, 6,
    ''' the sum is 730, and a 1000-pixel pnBack gives column 3 a width of 270.
    ''' </summary>
    Private Sub ResizeMyControlsServices(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim SummaryLSWidth As Integer = 120
        ' i is a Byte, so Count - 3 is converted to Byte. The list needs at least three columns
        ' for that conversion, and at least four for the Columns(3) assignment below.
        For i As Byte = 0 To slvwMain.Columns.Count - 3
            If i = 3 Then Continue For
            SummaryLSWidth += slvwMain.Columns(i).Width
        Next
        slvwMain.Columns(3).Width = pnBack.Width - SummaryLSWidth
    End Sub

    ''' <summary>
    ''' Disposing the timer stops it, so this handler can run at most once for this timer.
    ''' </summary>
    Private Sub timRefresh_Tick(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.timRefresh.Dispose()
    End Sub

    Private Sub bworkStartType_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs)
        ' Me.Invoke runs RefreshAllStates on the UI thread and blocks the worker until it returns.
        ' The worker thread only waits, and RunWorkerCompleted fires after every row is done.
        Me.Invoke(New System.Windows.Forms.MethodInvoker(AddressOf RefreshAllStates))
    End Sub

    Private Sub RefreshAllStates()
        Try
            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
            ' Each row is scrolled into view as its state is refreshed, so the user can follow the
            ' progress. Each row is passed with an empty string as the second argument.
            For Each SLitem As System.Windows.Forms.ListViewItem In slvwMain.Items
                SLitem.EnsureVisible()
                FileListLoader.FillOneServiceState(SLitem, "")
                ' DoEvents lets painting and other messages run between rows while this loop holds
                ' the UI thread. The list and mode buttons were disabled beforehand, so clicks on
                ' them have no effect during the loop.
                System.Windows.Forms.Application.DoEvents()
            Next
        Finally
            ' The cursor goes back to normal even if a row's refresh throws. That exception is not
            ' caught here and reaches the worker.
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Re-enables exactly the three controls barbtnRefreshStates_ItemClick disabled. It runs
    ''' whether or not the work ended in an error.
    ''' </summary>
    Private Sub bworkStartType_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs)
        slvwMain.Enabled = True
        menModeBasic.Enabled = True
        menModeAdvanced.Enabled = True
    End Sub

#End Region

#Region "Обрабтчики меню"

    Private Sub barbtnRefresh_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs)
        RefreshList()
    End Sub 'barbtnRefresh_ItemClick

    ''' <summary>
    ''' DoEvents first lets pending paint messages finish before the list is refilled. If the list
    ''' comes back empty, Items(0) throws ArgumentOutOfRangeException, which is logged, and Focus is
    ''' skipped.
    ''' </summary>
    Private Sub RefreshList()
        Try
            Application.DoEvents()
            m_serviceLoader.PopulateServiceList(slvwMain, ilistMain)
            slvwMain.Items(0).Selected = True
            slvwMain.Focus()
        Catch ex As System.Exception
            ErrorLogger.LogToEventLog(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Only the first selected row is refreshed. With no selection, nothing happens.
    ''' </summary>
    Private Sub barbtnRefreshSelected_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs)
        If slvwMain.SelectedItems.Count = 0 Then Exit Sub
        FileListLoader.FillOneServiceState(slvwMain.SelectedItems(0), "")
    End Sub

    ''' <summary>
    ''' The controls are disabled before the worker starts, so the user cannot change selection or
    ''' mode while states refresh. The RunWorkerCompleted handler turns them back on.
    ''' </summary>
    Private Sub barbtnRefreshStates_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs)
        menModeBasic.Enabled = False
        menModeAdvanced.Enabled = False
        slvwMain.Enabled = False
        bworkStartType.RunWorkerAsync()
    End Sub

    Private Sub barbtnFindInGoogle_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs)
        If slvwMain.SelectedItems.Count = 0 Then Exit Sub
        ' Same launch as popmenFindInGoogle, but column 4 is compared with a different key, and
        ' failures are logged instead of swallowed.
        If slvwMain.SelectedItems(0).SubItems(4).Text <> Localizator.SG.Tr("$Running$", 1034) Then
            Try
                System.Diagnostics.Process.Start("$Running$", "$Media$" & ExecutablePathResolver.ResolveExecutablePath(slvwMain.SelectedItems(0).SubItems(3).Text))
            Catch ex As Exception
                ErrorLogger.LogToEventLog(ex)
                Exit Sub
            End Try
        End If
    End Sub

    Private Sub barbtnOpenFolder_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs)
        Try
            ' With no selection, SelectedItems(0) throws, and the exception is logged.
            ShellExecuteInfo.OpenPath(ExecutablePathResolver.ResolveExecutablePath(slvwMain.SelectedItems(0).SubItems(3).Text))
        Catch ex As Exception
            ErrorLogger.LogToEventLog(ex)
            Exit Sub
        End Try
    End Sub

    Private Sub barbtnRun_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs)
        Try
            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
            ' RunServiceAction returns a string. A match with the translated string below counts
            ' as success, and any other text is shown to the user as is.
            Dim rez As String = AppConstants.RunServiceAction(AppConstants.ProcessWorkClass, slvwMain.SelectedItems(0).Text, AppConstants.ServiceAction.Start, AppConstants.ServiceScope.None)
            If rez = Localizator.SG.Tr("$TweaksMustbeAdmin$", 1752) Then
                ' Column 1 is set to the Running status text directly, without asking the service
                ' again.
                slvwMain.SelectedItems(0).SubItems(1).Text = FileListLoader.GetStatusText(ServiceControllerStatus.Running)
            Else
                System.Windows.Forms.MessageBox.Show(rez)
            End If
        Catch
        Finally
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End Try
    End Sub

    Private Sub barbtnPause_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs)
        Try
            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
            ' Same sequence as barbtnRun_ItemClick but with the Stop action. On success, column 1
            ' is set to the Stopped text.
            Dim rez As String = AppConstants.RunServiceAction(AppConstants.ProcessWorkClass, slvwMain.SelectedItems(0).Text, AppConstants.ServiceAction.Stop, AppConstants.ServiceScope.None)
            If rez = Localizator.SG.Tr("$TweaksMustbeAdmin$", 1752) Then
                slvwMain.SelectedItems(0).SubItems(1).Text = FileListLoader.GetStatusText(ServiceControllerStatus.Stopped)
            Else
                System.Windows.Forms.MessageBox.Show(rez)
            End If
        Catch
        Finally
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End Try
    End Sub

    Private Sub menStartTypeAuto_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs)
        Try
            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
            ' On success, column 2 gets a translated start-type text. The selection handler is
            ' then run again so lblDescription is refreshed from column 5.
            Dim rez As String = AppConstants.RunServiceAction(AppConstants.ProcessWorkClass, slvwMain.SelectedItems(0).Text, AppConstants.ServiceAction.ChangeStartType, AppConstants.ServiceScope.Automatic)
            If rez = Localizator.SG.Tr("$TweaksMustbeAdmin$", 1752) Then
                slvwMain.SelectedItems(0).SubItems(2).Text = Localizator.SG.Tr("$Pause$", 1786)
                slvwMain_SelectedIndexChanged(sender, e)
            Else
                System.Windows.Forms.MessageBox.Show(rez)
            End If
        Catch
        Finally
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End Try
    End Sub

    Private Sub slvwMain_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            If slvwMain.SelectedItems.Count > 0 Then
                ' Column 5 feeds the description label. A row with fewer subitems throws, and the
                ' exception is logged.
                lblDescription.Text = slvwMain.SelectedItems(0).SubItems(5).Text
            End If
        Catch ex As Exception
            ErrorLogger.LogToEventLog(ex)
        End Try
    End Sub

    Private Sub slvwMain_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs)
        ' ColumnSorter.SortMyColumns sorts the list by the clicked column.
        ColumnSorter.SortMyColumns(slvwMain, e)
    End Sub

    Private Sub menStartTypeManual_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs)
        Try
            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
            ' Manual start type. Apart from the scope passed and the text written to column 2, it
            ' matches menStartTypeAuto_ItemClick.
            Dim rez As String = AppConstants.RunServiceAction(AppConstants.ProcessWorkClass, slvwMain.SelectedItems(0).Text, AppConstants.ServiceAction.ChangeStartType, AppConstants.ServiceScope.Manual)
            If rez = Localizator.SG.Tr("$TweaksMustbeAdmin$", 1752) Then
                slvwMain.SelectedItems(0).SubItems(2).Text = Localizator.SG.Tr("$Delete$", 1778)
                slvwMain_SelectedIndexChanged(sender, e)
            Else
                System.Windows.Forms.MessageBox.Show(rez)
            End If
        Catch
        Finally
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End Try
    End Sub

    Private Sub menStartTypeDisabled_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs)
        Try
            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
            ' Disabled start type. Apart from the scope passed and the text written to column 2,
            ' it matches menStartTypeAuto_ItemClick.
            Dim rez As String = AppConstants.RunServiceAction(AppConstants.ProcessWorkClass, slvwMain.SelectedItems(0).Text, AppConstants.ServiceAction.ChangeStartType, AppConstants.ServiceScope.Disabled)
            If rez = Localizator.SG.Tr("$TweaksMustbeAdmin$", 1752) Then
                slvwMain.SelectedItems(0).SubItems(2).Text = Localizator.SG.Tr("$Pause$", 1779)
                slvwMain_SelectedIndexChanged(sender, e)
            Else
                System.Windows.Forms.MessageBox.Show(rez)
            End If
        Catch
        Finally
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End Try
    End Sub

    Private Sub barbtnDelete_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs)
        If slvwMain.SelectedItems.Count = 0 Then Exit Sub
        Dim ItemIndex As Short
        ' The index is saved before removal so a nearby row can be selected afterward.
        ItemIndex = slvwMain.SelectedItems.Item(0).Index
        Try
            ' The confirmation text depends on whether column 4 matches this translated string.
            ' Answering No leaves the method at once, so the reselection and focus below are
            ' skipped.
            If slvwMain.SelectedItems(0).SubItems(4).Text = Localizator.SG.Tr("$TweaksisnotstopedDeleteProcessias$", 1034) Then
                If System.Windows.Forms.MessageBox.Show(Localizator.SG.Tr("$StopProcessandDeleteit$", 1817) & "$LongSpace$" & slvwMain.SelectedItems(0).Text & "$Condition$", Localizator.SG.Tr("$AttentionQuestion$", 1818), System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Exclamation) = System.Windows.Forms.DialogResult.No Then Exit Sub
            Else
                If System.Windows.Forms.MessageBox.Show(Localizator.SG.Tr("$PreStopProcessandDeleteit$", 1817) & "$ShortSpace$" & slvwMain.SelectedItems(0).Text & "$Condition$", Localizator.SG.Tr("$AttentionQuestion$", 1818), System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Exclamation) = System.Windows.Forms.DialogResult.No Then Exit Sub
            End If
            ' Удаляем
            Dim rez As String = AppConstants.RunServiceAction(AppConstants.ProcessWorkClass, slvwMain.SelectedItems(0).Text, AppConstants.ServiceAction.Delete, AppConstants.ServiceScope.None)
            If rez = Localizator.SG.Tr("$TweaksMustbeAdmin$", 1752) Then
                ' The list row is removed only when the delete returned the success string.
                ' Otherwise the list is left as it was.
                ListItemRemover.RemoveSelected(slvwMain)
            Else
                System.Windows.Forms.MessageBox.Show(rez & "$ShortSpace$", Localizator.SG.Tr("$Error$", 1527), System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information)
            End If
        Catch
        End Try
        ' After a removal, the row that moves into the deleted row's place is selected. With 5
        ' rows, deleting index 2 leaves 4 rows and selects the new index 2, while deleting index 4
        ' makes ItemIndex equal Count and wraps to row 0. If the delete failed, Count is unchanged
        ' and the same row is selected again.
        If slvwMain.Items.Count > 0 Then
            If ItemIndex <> slvwMain.Items.Count Then
                slvwMain.Items(ItemIndex).Selected = True
            Else
                slvwMain.Items(0).Selected = True
            End If
        End If
        slvwMain.Focus()
    End Sub

    Private Sub menInfoAboutTool_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs)
        Try
            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
            Me.Cursor = System.Windows.Forms.Cursors.Default
        Finally
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End Try
    End Sub

    Private Sub menModeBasic_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs)
        ' Изменяем глобальные роботнеские параметры
        Try
            ' ProcessWorkClass is shared state that every RunServiceAction call in this view
            ' passes, so switching it changes how all later actions run. The list is reloaded only
            ' when the value actually changes, but the borders are set every time.
            If AppConstants.ProcessWorkClass <> "$Defaultation$" Then
                AppConstants.ProcessWorkClass = "$Defaultation$"
                RefreshList()
            End If
            menModeBasic.Border = BorderStyles.Simple
            menModeAdvanced.Border = BorderStyles.NoBorder
        Catch ex As Exception
            ErrorLogger.LogToEventLog(ex)
        End Try
    End Sub

    Private Sub menModeAdvanced_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs)
        ' Изменяем глобальные роботнеские параметры
        Try
            ' The warning appears and the list reloads only when switching into this mode, not
            ' when Advanced is clicked again.
            If AppConstants.ProcessWorkClass <> "$MSConfig$" Then
                AppConstants.ProcessWorkClass = "$MSConfig$"
                System.Windows.Forms.MessageBox.Show(Localizator.SG.Tr("$StopTweaksControls$", 1820) & System.Environment.NewLine & Localizator.SG.Tr("$SuperTweaksControls$", 1821), Localizator.SG.Tr("$Warning$", 1818), System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Warning)
                RefreshList()
            End If
            menModeBasic.Border = BorderStyles.NoBorder
            menModeAdvanced.Border = BorderStyles.Simple
        Catch ex As Exception
            ErrorLogger.LogToEventLog(ex)
        End Try
    End Sub

#End Region

#Region "Параметры"

    Private Sub barbutStop_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs)
        Try
            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
            ' Same Stop call and Stopped update as barbtnPause_ItemClick.
            Dim rez As String = AppConstants.RunServiceAction(AppConstants.ProcessWorkClass, slvwMain.SelectedItems(0).Text, AppConstants.ServiceAction.Stop, AppConstants.ServiceScope.None)
            If rez = Localizator.SG.Tr("$TweaksMustbeAdmin$", 1752) Then
                slvwMain.SelectedItems(0).SubItems(1).Text = FileListLoader.GetStatusText(ServiceControllerStatus.Stopped)
            Else
                System.Windows.Forms.MessageBox.Show(rez)
            End If
        Catch
        Finally
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End Try
    End Sub

    Private Sub slvwMain_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
            ' Double-clicking a row opens its path the same way as barbtnOpenFolder, with e passed
            ' as Nothing. The wait cursor shows while it runs.
            barbtnOpenFolder_ItemClick(sender, TryCast(e, DevExpress.XtraBars.ItemClickEventArgs))
        Finally
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End Try
    End Sub

#End Region

End Class
