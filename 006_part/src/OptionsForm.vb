' Shows two list views, SecondaryList and CheckedList, filled by a FileListLoader, and sends their
' check states back through that loader. Init runs FillLists through AppState.RunWithMessage. Two
' toolbar buttons, and matching context-menu items on CheckedList, lead to ResetAll (after a
' Yes/No prompt) or ApplyChanges. Both call ApplyStates with a different mode constant.
' ApplyStates calls SetRun per item, then clears both lists and repopulates them, while
' m_lblCurrentName shows the item being processed.
Imports Localizator

Public Class OptionsForm
    Inherits BaseUserControl
    Implements IIconEditor

    ''' <summary>
    ''' The single loader used both to fill the lists and to apply each item's SetRun call.
    ''' </summary>
    Private m_browserMng As FileListLoader
    ''' <summary>
    ''' Backs IsLoaded; nothing in this class sets it, so its value comes from callers of the
    ''' property.
    ''' </summary>
    Private m_isLoaded As Boolean
    Private m_itemList As ContextMenuStrip

#Region " Windows Forms Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

        m_browserMng = New FileListLoader
        ' Passing the components container ties the menu's lifetime to the designer container, so
        ' it is disposed along with the control.
        m_itemList = New ContextMenuStrip(Me.components)
        m_itemList.ImageScalingSize = New Size(24, 24)
        ' These two items reuse the toolbar buttons' captions and glyphs and route to the same
        ' handlers, so the menu and the bar act alike.
        m_itemList.Items.Add(SG.Tr(SG.cBrowser, 1608), ResourceImages.GetImage(SG.BTN_PIC_CLEAR_16), New EventHandler(AddressOf Me.m_btnIconsTC_Click))
        m_itemList.Items.Add(SG.Tr(SG.cEventsViewer, 1780), ResourceImages.GetImage(SG.BTN_PIC_CLEARALL_16), New EventHandler(AddressOf Me.m_btnIconsTD_Click))
        CheckedList.ContextMenuStrip = m_itemList
        m_barManager.AllowQuickCustomization = False
        m_barManager.AllowCustomization = False
        m_barManager.ShowFullMenus = False
        m_btnIconsTC.Glyph = ResourceImages.GetImage(SG.BTN_PIC_CLEAR_16)
        m_btnIconsTD.Glyph = ResourceImages.GetImage(SG.BTN_PIC_CLEARALL_16)
        UpdateCaptions()
    End Sub


    ''' <summary>
    ''' The constructor runs this once, and it is also the ApplyLocalization entry point, so it can
    ''' be run again to reset every column and bar caption.
    ''' </summary>
    Public Sub UpdateCaptions() Implements IIconEditor.ApplyLocalization
        ColumnHeader1.Text = SG.Tr(SG.cDaysGrid, 1787)
        ColumnHeader2.Text = SG.Tr(SG.cDaysGrid, 1788)
        ColumnHeader3.Text = SG.Tr(SG.cDaysGrid, 1295)
        ColumnHeader4.Text = SG.Tr(SG.cBrowserText, 1789)

        ColumnHeader6.Text = SG.Tr(SG.cEventsViewerNameApp, 1790)
        ColumnHeader7.Text = SG.Tr(SG.cEventsViewer, 1788)
        ColumnHeader8.Text = SG.Tr(SG.cBrowser, 1295)
        ColumnHeader9.Text = SG.Tr(SG.cEventsViewer, 1789)

        Bar1.BarName = SG.Tr(SG.cBrowser, 1081)
        Bar1.Text = SG.Tr(SG.cBrowser, 1081)
        m_btnIconsTC.Caption = SG.Tr(SG.cBrowser, 1608)
        m_btnIconsTD.Caption = SG.Tr(SG.cEventsViewerNameApp, 1780)

        Bar2.BarName = SG.Tr(SG.cBrowserText, 1252)
        Bar2.Text = SG.Tr(SG.cEventsViewerNameApp, 1252)
    End Sub
    Private Sub m_btnIconsTC_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' The cast yields Nothing when the sender is a menu item with plain EventArgs; the
        ' overload below ignores e, so the forward still works.
        m_btnIconsTC_Click(sender, TryCast(e, DevExpress.XtraBars.ItemClickEventArgs))
    End Sub

    Private Sub m_btnIconsTD_Click(ByVal sender As Object, ByVal e As EventArgs)
        m_btnIconsTD_Click(sender, TryCast(e, DevExpress.XtraBars.ItemClickEventArgs))
    End Sub
    Public Sub Init() Implements IIconEditor.Init
        ' The actual filling is done by FillLists, handed over as a delegate.
        AppState.RunWithMessage(FindForm(), SG.Tr(SG.cBrowserText, 1781), New MethodInvoker(AddressOf FillLists))
    End Sub

    Public Property IsLoaded() As Boolean Implements IIconEditor.IsInitialized
        Get
            Return m_isLoaded
        End Get

        Set(ByVal Value As Boolean)
            m_isLoaded = Value
        End Set
    End Property


#End Region

    Private Sub m_btnIconsTC_Click(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs)
        ' Only a Yes answer runs ResetAll; No leaves both lists untouched.
        If (MessageBox.Show(SG.Tr(SG.cBrowserText, 1782), SG.Tr(SG.cMenu, 1725), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes) Then
            AppState.RunWithMessage(FindForm(), SG.Tr(SG.cBrowserText, 1783), New MethodInvoker(AddressOf ResetAll))
        End If
    End Sub

    Private Sub m_btnIconsTD_Click(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs)
        AppState.RunWithMessage(FindForm(), SG.cMenu, New MethodInvoker(AddressOf ApplyChanges))
    End Sub

    ' In this procedure we change all statuses in the listview to desired one
    Private Sub ApplyStates(ByVal status As String)
        If (status = SG.cEventsViewerNameApp) Then

            For Each m_item As ListViewItem In SecondaryList.Items
                Dim chk As Boolean = m_item.Checked
                ' Boolean.ToString gives "True" or "False", so both sides are lowered. For
                ' example, a checked item whose column 4 reads "false" is processed, while one
                ' reading "True" is skipped.
                If (chk.ToString.ToLower <> m_item.SubItems(4).Text.ToLower) Then
                    Me.m_lblCurrentName.Caption = m_item.SubItems(3).Text
                    ' DoEvents lets the caption change repaint before the SetRun call is made.
                    Application.DoEvents()
                    m_browserMng.SetRun(m_item.SubItems(3).Text, m_item.SubItems(1).Text)
                    ' Each processed item adds a 100 ms pause, so five changed items add half a
                    ' second.
                    Threading.Thread.Sleep(100)

                End If
                Application.DoEvents()
            Next

            For Each m_item As ListViewItem In CheckedList.Items
                If (m_item.Checked.ToString.ToLower <> m_item.SubItems(4).Text.ToLower) Then
                    ' A row with this caption is not applied by its own name; it expands into four
                    ' SetRun calls whose set depends on whether the row is checked.
                    If (m_item.Text = SG.Tr(SG.cEventsViewerNameApp, 1784)) Then
                        Me.m_lblCurrentName.Caption = SG.Tr(SG.cEventsViewerNameApp, 1785)
                        Application.DoEvents()
                        If (m_item.Checked) Then
                            m_browserMng.SetRun(SG.cBrowserIE, SG.cBrowserIE)
                            m_browserMng.SetRun(SG.cBrowserMF, SG.Tr(SG.cEventsViewerNameApp, 1779))
                            m_browserMng.SetRun(SG.cBrowserGO, SG.Tr(SG.cEventsViewerNameApp, 1779))
                            m_browserMng.SetRun(SG.cBrowserOP, SG.Tr(SG.cEventsViewerNameApp, 1779))
                        Else
                            m_browserMng.SetRun(SG.cBrowserOP, SG.Tr(SG.cBrowserText, 1777))
                            m_browserMng.SetRun(SG.cBrowserSF, SG.Tr(SG.cBrowserMF, 1777))
                            m_browserMng.SetRun(SG.cBrowserCR, SG.Tr(SG.cBrowserMF, 1777))
                            m_browserMng.SetRun(SG.cBrowserIE, SG.Tr(SG.cBrowser, 1777))
                        End If

                    Else
                        Me.m_lblCurrentName.Caption = m_item.SubItems(3).Text
                        Application.DoEvents()
                        m_browserMng.SetRun(m_item.SubItems(3).Text, m_item.SubItems(1).Text)
                    End If

                    Threading.Thread.Sleep(100)
                End If
                Application.DoEvents()
            Next
        Else

            ' Here every row is applied regardless of its state, passing the translated text 1777
            ' instead of the row's column 1.
            For Each m_item As ListViewItem In SecondaryList.Items
                Me.m_lblCurrentName.Caption = m_item.SubItems(3).Text
                Application.DoEvents()
                m_browserMng.SetRun(m_item.SubItems(3).Text, SG.Tr(SG.cEventsViewerNameApp, 1777))
                m_item.Checked = False
                Application.DoEvents()
            Next

            For Each m_item As ListViewItem In CheckedList.Items
                If (m_item.Text = SG.Tr(SG.cEventsViewerNameApp, 1784)) Then
                    Me.m_lblCurrentName.Caption = SG.Tr(SG.cEventsViewerNameApp, 1785)
                    Application.DoEvents()
                    m_browserMng.SetRun(SG.cBrowserOP, SG.Tr(SG.cBrowserText, 1777))
                    m_browserMng.SetRun(SG.cBrowserGO, SG.Tr(SG.cBrowserIE, 1777))
                    m_browserMng.SetRun(SG.cBrowserSF, SG.Tr(SG.cBrowserMF, 1777))
                    m_browserMng.SetRun(SG.cBrowserCR, SG.Tr(SG.cBrowserOP, 1777))
                Else
                    Me.m_lblCurrentName.Caption = m_item.SubItems(3).Text
                    Application.DoEvents()
                    m_browserMng.SetRun(m_item.SubItems(3).Text, SG.Tr(SG.cBrowserGO, 1777))
                End If
                m_item.Checked = False
                Application.DoEvents()
            Next
        End If
        ' Both lists are emptied before PopulateLists runs again, so the rows shown afterward come
        ' from the loader and not from the edits made above.
        Me.SecondaryList.Items.Clear()
        Me.CheckedList.Items.Clear()
        m_browserMng.PopulateLists(Me.SecondaryList, Me.CheckedList)
        Me.m_lblCurrentName.Caption = ""
    End Sub

    ' This text is shown if checked/unchecked
    Private Sub SecondaryList_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs)
        ' ItemCheck is raised before Checked changes, so a row that is not yet checked is the one
        ' being checked and gets text 1779 in column 1.
        If Not SecondaryList.Items(e.Index).Checked Then SecondaryList.Items(e.Index).SubItems(1).Text = SG.Tr(SG.cEventsViewerNameApp, 1779) Else SecondaryList.Items(e.Index).SubItems(1).Text = SG.Tr(SG.cEventsViewer, 1786)
    End Sub

    Private Sub CheckedList_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs)
        ' Same rule as SecondaryList_ItemCheck, applied to CheckedList rows.
        If Not CheckedList.Items(e.Index).Checked Then CheckedList.Items(e.Index).SubItems(1).Text = SG.Tr(SG.cBrowserMF, 1779) Else CheckedList.Items(e.Index).SubItems(1).Text = SG.Tr(SG.cBrowserIE, 1786)
    End Sub


    Private Sub FillLists()

        m_browserMng.PopulateLists(Me.SecondaryList, Me.CheckedList)

    End Sub


    Private Sub ResetAll()
        ' Passes a status other than the one ApplyChanges uses, so ApplyStates takes its reset
        ' path unless the two constants are equal.
        ApplyStates(SG.cBrowser)
    End Sub

    Private Sub ApplyChanges()
        ' This status selects the path in ApplyStates that only applies rows whose check box
        ' disagrees with column 4.
        ApplyStates(SG.cEventsViewerNameApp)
    End Sub

End Class
