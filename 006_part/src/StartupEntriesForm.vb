' Shows the startup entries held by a StartupItemStore in a DevExpress grid and lets the user
' delete an entry, toggle its state, open its folder or view its file properties. The constructor
' sets skins, glyphs and captions; BuildColumns then defines the DataTable columns, fills them
' through LoadTable and attaches the context menu, so it must run once before any handler is used.
' LoadTable numbers rows from zero in the store's collection order, and each handler maps a grid
' row back to its store item or icon by that number. Grid column field names must equal the
' localized DataTable column names for binding and column lookups to work.
Imports DevExpress.XtraBars

Partial Public Class StartupEntriesForm
    Implements IIconEditor

#Region "Fields"
    ''' <summary>
    ''' Holds the loaded items (execCollection) and their icons (iconCollection); both are indexed
    ''' here by the row number LoadTable writes.
    ''' </summary>
    Private ReadOnly autorunBase As StartupItemStore
    ''' <summary>
    ''' Running row number during LoadTable; after a load it equals the number of rows added.
    ''' </summary>
    Private count As Integer
    Private mIsLoaded As Boolean

    ''' <summary>
    ''' Backing table for the grid; columns are added once in BuildColumns and only rows are cleared
    ''' on each reload.
    ''' </summary>
    Private ReadOnly dt As DataTable = _
        New DataTable("Standard Autorun Manager")
#End Region

#Region "Constructor"
    Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        autorunBase = New StartupItemStore()

        barAndDockingController1.LookAndFeel.SkinName = "Blue"
        grid.LookAndFeel.SkinName = "Mest"

        ' Turn off runtime customization so users cannot rearrange the bars or menus.
        popUp.AllowQuickCustomization = False
        popUp.AllowCustomization = False
        popUp.ShowFullMenus = False

        btnGoTo.Glyph = ResourceImages.GetImage("mainmenu_open24")
        btnShowProperties.Glyph = ResourceImages.GetImage("edit1")
        btnDelete.Glyph = ResourceImages.GetImage("mainmenu_close24")
        header.Glyph = ResourceImages.GetImage("edit1")

        ' Captions run before BuildColumns, so the grid columns already carry the field names the
        ' table columns will get.
        ApplyCaptions()
    End Sub
#End Region

    ''' <summary>
    ''' Plain flag with no side effects.
    ''' </summary>
    Public Property IsLoaded() As Boolean Implements IIconEditor.IsInitialized
        Get
            Return mIsLoaded
        End Get
        Set(ByVal value As Boolean)
            mIsLoaded = value
        End Set
    End Property

#Region "Create Contex Meny"
    Public Sub BuildColumns() Implements IIconEditor.Init
        ' Seven columns in order: row number, path, global-location flag, name, enabled flag,
        ' checked state and a last text column; LoadTable adds values in this same order. A second
        ' call throws on the first Add because the name already exists, and the exception is
        ' logged before the reload or the menu runs.
        Try
            ' Create table
            dt.Columns.Add(Localizator.SG.Tr("№", 1238), GetType(Integer))
            dt.Columns.Add(Localizator.SG.Tr("fItemExecute_btnPath", 1239), GetType(String))
            dt.Columns.Add(Localizator.SG.Tr("fItemExecute_btnLocation", 1240), GetType(Boolean))
            dt.Columns.Add(Localizator.SG.Tr("fItemExecute_lblName", 1241), GetType(String))
            dt.Columns.Add(Localizator.SG.Tr("fItemExecute_btnState", 1020), GetType(Boolean))
            dt.Columns.Add(Localizator.SG.Tr("State", 1242), GetType(Boolean))
            dt.Columns.Add(Localizator.SG.Tr("fItemExecute_btnLastTime", 1221), GetType(String))

            ' Rows load before the menu is built, and LoadTable logs its own failures, so a failed
            ' load still leaves the menu attached.
            LoadTable()

            ' Create the context menu, attach it to the grid
            Dim contextMenu As ContextMenuStrip = New ContextMenuStrip()
            contextMenu.ImageScalingSize = New Size(24, 24)
            ' The entries run, in order: a table reload, the properties dialog, the delete prompt
            ' and opening the containing folder.
            contextMenu.Items.Add(Localizator.SG.Tr("fItemAutorun_delAutorunElementQuestion", 1243), ResourceImages.GetImage("mainmenu_close24"), AddressOf GotoAutorunItem_Click)
            contextMenu.Items.Add(Localizator.SG.Tr("fItemAutorun_showProperties", 1236), ResourceImages.GetImage("edit1"), AddressOf ShowProperties_Click)
            contextMenu.Items.Add(Localizator.SG.Tr("fItemExecute_btnLastTime", 1221), ResourceImages.GetImage("mainmenu_close24"), AddressOf DeleteAutorunItem)
            contextMenu.Items.Add(Localizator.SG.Tr("aPopUp_gotoAutorunItem", 1247), ResourceImages.GetImage("autorundirIcon"), AddressOf GoToFile)
            ' Replaces any context menu the grid had before.
            grid.ContextMenuStrip = contextMenu

        Catch ex As Exception
            ErrorLogger.LogToEventLog(ex)
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Each FieldName set here must equal the name of a DataTable column from BuildColumns (same
    ''' key and id), or that grid column stays empty; fileIcon is not a table column and is filled
    ''' by gridView_CustomUnboundColumnData.
    ''' </summary>
    Public Sub ApplyCaptions() Implements IIconEditor.ApplyLocalization
        ' Set common objects
        Me.HeaderLabel.Text = Localizator.SG.Tr("fItemExecute_lblAutorunMngr", 1094)
        unId.Caption = Localizator.SG.Tr("№", 1238)
        unId.FieldName = Localizator.SG.Tr("№", 1238)
        unId.Name = Localizator.SG.Tr("№", 1238)

        fileIcon.Caption = Localizator.SG.Tr("aPopUp_fileIcon", 1250)
        fileIcon.FieldName = Localizator.SG.Tr("aPopUp_fileIcon", 1250)
        fileIcon.Name = Localizator.SG.Tr("aPopUp_fileIcon", 1250)

        columnName.Caption = Localizator.SG.Tr("fItemExecute_btnName", 1251)
        ' Binds to the path column (id 1239), which holds SubItems(0) text.
        columnName.FieldName = Localizator.SG.Tr("fItemExecute_btnPath", 1239)
        columnName.Name = Localizator.SG.Tr("fItemExecute_lblName", 1239)

        columnLocation.Caption = Localizator.SG.Tr("fItemExecute_btnLocation", 1240)
        columnLocation.FieldName = Localizator.SG.Tr("fItemExecute_btnLocation", 1240)
        columnLocation.Name = Localizator.SG.Tr("fItemExecute_btnLocation", 1240)

        state.Caption = Localizator.SG.Tr("fItemExecute_btnState", 1020)
        state.FieldName = Localizator.SG.Tr("fItemExecute_btnState", 1020)
        state.Name = Localizator.SG.Tr("fItemExecute_btnState", 1020)

        filePath.Caption = Localizator.SG.Tr("fItemExecute_btnPath", 1241)
        ' Binds to the name column (id 1241); its Name is not changed here.
        filePath.FieldName = Localizator.SG.Tr("fItemExecute_lblName", 1241)

        stateStatus.Caption = Localizator.SG.Tr("State", 1222)
        stateStatus.FieldName = Localizator.SG.Tr("State", 1242)
        stateStatus.Name = Localizator.SG.Tr("State", 1242)

        action.Caption = Localizator.SG.Tr("fItemExecute_msgActionForSelected", 1221)
        ' Binds to the last table column (id 1221), which GoToFile and ShowProperties_Click read
        ' as the file path.
        action.FieldName = Localizator.SG.Tr("fItemExecute_btnLastTime", 1221)
        action.Name = Localizator.SG.Tr("fItemExecute_msgActionForSelected", 1221)
        ' Set popup menu items states
        bar1.BarName = Localizator.SG.Tr("fItemAutorun_popupMenu", 1081)
        bar1.Text = Localizator.SG.Tr("fItemAutorun_popupMenu", 1081)

        btnGoTo.Caption = Localizator.SG.Tr("aPopUp_gotoAutorunItem", 1243)
        btnShowProperties.Caption = Localizator.SG.Tr("fItemAutorun_showProperties", 1236)
        btnDelete.Caption = Localizator.SG.Tr("aPopUp_uninstallSelectedPrograms", 1221)
        header.Caption = Localizator.SG.Tr("fItemAutorun_btnAutorunManager", 1247)

        mainMenuBar.BarName = Localizator.SG.Tr("fItemAutorun_mainMenu", 1252)
        mainMenuBar.Text = Localizator.SG.Tr("fItemAutorun_mainMenu", 1252)

        MyBase.pageTitle = Localizator.SG.Tr("fItemExecute_lblAutorunMngr", 1094)
    End Sub

#Region "Events"
    Private Sub GoToFile(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            ' Reads the first selected row's text in the column bound to field 1221; with no
            ' selection GetValue(0) throws and the exception is only logged.
            Dim item As String = gridView.GetRowCellDisplayText(CInt(gridView.GetSelectedRows().GetValue(0)), gridView.Columns(Localizator.SG.Tr("fItemExecute_btnLastTime", 1221)))

            ' Opens the folder holding the file, so C:\Tools\app.exe opens C:\Tools.
            ShellExecuteInfo.OpenPath(IO.Path.GetDirectoryName(item))
            ' Reloads so the grid reflects the store again.
            LoadTable()
        Catch ex As Exception
            ErrorLogger.LogToEventLog(ex)
        End Try
    End Sub

    Private Sub ShowProperties_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            ' Works only with one application, so it is take selected application (it is not need check the count of selected application)
            Dim itemName As String = gridView.GetRowCellDisplayText(CInt(gridView.GetSelectedRows().GetValue(0)), action)
            ' itemName is the action column text, used as the file path; itemDesc is the path
            ' column text, which goes first in the list and is also passed to AboutForm.
            Dim itemDesc As String = gridView.GetRowCellDisplayText(CInt(gridView.GetSelectedRows().GetValue(0)), columnName)

            Try
                Dim detailsData As List(Of String) = New List(Of String)
                ' A missing file only shows a warning naming the path; no dialog opens.
                If Not IO.File.Exists(itemName) = True Then
                    MessageBoxHelper.ShowWarning(String.Format(Localizator.SG.Tr("fItemExecute_msgFileNotFoundWasDeleted", 1214), itemName))
                Else
                    Dim file As System.Diagnostics.FileVersionInfo = System.Diagnostics.FileVersionInfo.GetVersionInfo(itemName)
                    ' Entries go in a fixed order, description first and path fourth; if a getter
                    ' throws, the list stays partial and the dialog still opens with what was
                    ' collected.
                    Try
                        detailsData.Add(itemDesc)
                        detailsData.Add(file.OriginalFilename)
                        detailsData.Add(file.InternalName)
                        detailsData.Add(itemName)
                        detailsData.Add(file.ProductName)
                        detailsData.Add(file.ProductVersion)
                        detailsData.Add(file.CompanyName)
                        detailsData.Add(file.FileDescription)
                        detailsData.Add(file.FileVersion)
                        detailsData.Add(file.LegalCopyright)
                        detailsData.Add(file.LegalTrademarks)
                        detailsData.Add(file.Language)
                        detailsData.Add(file.Comments)
                    Catch ex As Exception
                        ErrorLogger.LogToEventLog(ex)
                    End Try

                    Dim fileImage As Image = Nothing
                    ' An icon failure leaves fileImage as Nothing, which is passed to the dialog
                    ' as is.
                    Try
                        fileImage = IconExtractor.GetFileIcon(itemName, IconExtractor.IconSize.Large, "").ToBitmap()
                    Catch ex As Exception
                        ErrorLogger.LogToEventLog(ex)
                    End Try

                    Dim propertyForm As AboutForm = New AboutForm(detailsData, fileImage, itemDesc)
                    propertyForm.ShowDialog()
                End If
            Catch ex As Exception
                ErrorLogger.LogToEventLog(ex)
            End Try
        Catch ex As Exception
            ErrorLogger.LogToEventLog(ex)
        End Try
    End Sub

    Private Sub DeleteAutorunItem(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            ' The name shown in the prompt comes from the path column, while the store item is
            ' found by using the row's number as an index into execCollection; this holds only
            ' while the collection is unchanged since the last LoadTable.
            Dim itemName As String = gridView.GetRowCellDisplayText(CInt(gridView.GetSelectedRows().GetValue(0)), gridView.Columns(Localizator.SG.Tr("fItemExecute_btnPath", 1239)))
            Dim item As ListViewItem = autorunBase.execCollection(CInt(gridView.GetRowCellValue(CInt(gridView.GetSelectedRows().GetValue(0)), Localizator.SG.Tr("№", 1238))))

            Dim dialogRes As DialogResult = MessageBoxHelper.ShowQuestion(String.Format(Localizator.SG.Tr("fItemAutorun_delAutorunElementQuestion", 1216), itemName))

            ' Only Yes deletes; any other answer skips straight to the reload.
            If dialogRes = Windows.Forms.DialogResult.Yes Then
                Try
                    Cursor = Cursors.WaitCursor
                    autorunBase.DeleteAutorun(item)
                Catch ex As Exception
                    ErrorLogger.LogToEventLog(ex)
                Finally
                    Cursor = Cursors.Default
                End Try
            End If
            ' Reloads whatever the answer, so numbers and indexes line up again.
            LoadTable()
        Catch ex As Exception
            ErrorLogger.LogToEventLog(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Load table
    ''' </summary>
    Private Sub LoadTable()
        Try
            ' Clear removes rows only; the columns from BuildColumns stay.
            dt.Clear()
            Cursor = Cursors.WaitCursor
            ' Load the rows
            autorunBase.LoadAutorun()
            ' Numbering restarts at zero on each load, matching the freshly loaded collection.
            count = 0

            For Each lvItem As ListViewItem In autorunBase.execCollection
                ' Example: the third item gets № 2; its location flag is True only if SubItems(2)
                ' equals the localized Global text, its enabled flag only if SubItems(4) equals
                ' the localized Enabled text, and the item's checkbox fills the State column.
                dt.Rows.Add(count, lvItem.SubItems(0).Text, lvItem.SubItems(2).Text = Localizator.SG.Tr("Global", 1034), lvItem.SubItems(3).Text, lvItem.SubItems(4).Text = Localizator.SG.Tr("Enabled", 1034), lvItem.Checked, lvItem.SubItems(5).Text)
                count = count + 1
            Next

            ' Rebinding after the rows change refreshes the grid.
            grid.DataSource = dt
        Catch ex As Exception
            ErrorLogger.LogToEventLog(ex)
        Finally
            ' The cursor is restored even when loading fails.
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub ActionForAutorunItem(ByVal args As EventArgs)
        ' The null check sits outside the Try, so this exception reaches the caller instead of
        ' being logged.
        If args Is Nothing Then
            Throw New ArgumentNullException("eventArgs")
        End If

        Try
            Cursor = Cursors.WaitCursor
            ' Only CellValueChangedEventArgs is accepted; any other type fails the cast and is
            ' logged.
            Dim rowHandle As Integer = DirectCast(args, DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs).RowHandle
            Dim item As ListViewItem = autorunBase.execCollection(CInt(gridView.GetRowCellValue(rowHandle, Localizator.SG.Tr("№", 1238))))
            ' An edit to any cell in the row leads here, and the row's State value is applied, not
            ' the edited cell's value.
            Dim itemState As String = gridView.GetRowCellDisplayText(rowHandle, stateStatus)
            ' Only display text equal to Boolean.TrueString ("True") counts as on; any other text
            ' turns the item off.
            Dim isItemOn As Boolean = (itemState = Boolean.TrueString)
            autorunBase.ChangeStateAutorun(item, isItemOn)
        Catch ex As Exception
            ErrorLogger.LogToEventLog(ex)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub GotoAutorunItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Only reloads the table from the store.
        LoadTable()
    End Sub

    Private Sub StartupEntriesForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub gridView_CustomUnboundColumnData(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.CustomColumnDataEventArgs)
        ' Handles only the icon column when the grid asks for a value; IsSetData requests are
        ' ignored.
        If e.Column.FieldName = Localizator.SG.Tr("aPopUp_fileIcon", 1250) AndAlso e.IsGetData Then
            Dim unid As Integer = DirectCast(gridView.GetRowCellValue(e.RowHandle, Localizator.SG.Tr("№", 1238)), Integer)

            ' A row with no icon leaves the cell empty.
            If Me.autorunBase.iconCollection(unid) Is Nothing Then
                Return
            End If
            ' Each request returns a new Bitmap copy of the stored icon.
            e.Value = New Bitmap(Me.autorunBase.iconCollection(unid).ToBitmap())
        End If
    End Sub

    Private Sub gridView_CellValueChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs)
        ' Each cell edit is forwarded to ActionForAutorunItem.
        Me.ActionForAutorunItem(e)
    End Sub

    Private Sub fileName_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' A double-click opens the properties dialog for the selected row.
        ShowProperties_Click(sender, e)
    End Sub

    Private Sub LoadTable_Click(ByVal sender As System.Object, ByVal e As ItemClickEventArgs)
        LoadTable()
    End Sub

    Private Sub ShowProperies_Click(ByVal sender As System.Object, ByVal e As ItemClickEventArgs)
        ' ItemClickEventArgs is an EventArgs, so bar item clicks reuse the menu handlers; a
        ' Nothing argument does nothing.
        If Not e Is Nothing Then
            ShowProperties_Click(sender, e)
        End If
    End Sub

    Private Sub DeleteAutorunItem_Click(ByVal sender As System.Object, ByVal e As ItemClickEventArgs)
        ' Same forwarding for the delete command.
        If Not e Is Nothing Then
            DeleteAutorunItem(sender, e)
        End If
    End Sub

    Private Sub GoToFile_Click(ByVal sender As System.Object, ByVal e As ItemClickEventArgs)
        ' Same forwarding for opening the folder.
        If Not e Is Nothing Then
            GoToFile(sender, e)
        End If
    End Sub
#End Region

End Class
