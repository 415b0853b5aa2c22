#Region "Namespace Import"
Imports DevExpress.XtraBars

Imports System.ComponentModel
Imports DevExpress.Utils
Imports DevExpress.Data
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
#End Region


Partial Public Class StartupEntriesForm
    Inherits BaseUserControl

    ''' <summary> Required designer variable. </summary>
    Private components As IContainer

#Region "Vars"
    Private grid As GridControl
    Private gridView As GridView

    Private unId As GridColumn
    Private fileIcon As GridColumn
    Private columnName As GridColumn
    Private repositoryPictureEdit As RepositoryItemPictureEdit
    Private columnLocation As GridColumn
    Private state As GridColumn
    Private filePath As GridColumn
    Private stateStatus As GridColumn
    Private action As GridColumn

    Private popUp As BarManager
    Private bar1 As Bar
    Private mainMenuBar As Bar
    Private barAndDockingController1 As BarAndDockingController
    Private barDockControl1 As BarDockControl
    Private barDockControl2 As BarDockControl
    Private barDockControl3 As BarDockControl
    Private barDockControl4 As BarDockControl
    Private btnGoTo As BarButtonItem
    Private btnShowProperties As BarButtonItem
    Private btnDelete As BarButtonItem
    Private header As BarButtonItem
#End Region

#Region "InitializeComponent"
    ''' <summary> Clean up any resources being used. </summary>
    ''' <param name="disposing"> true if managed resources should be disposed; otherwise, false. </param>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso (Not components Is Nothing) Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(StartupEntriesForm))
        Me.grid = New DevExpress.XtraGrid.GridControl()
        Me.gridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.unId = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.fileIcon = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.repositoryPictureEdit = New DevExpress.XtraEditors.Repository.RepositoryItemPictureEdit()
        Me.columnName = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.columnLocation = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.state = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.filePath = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.stateStatus = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.action = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.popUp = New DevExpress.XtraBars.BarManager(Me.components)
        Me.bar1 = New DevExpress.XtraBars.Bar()
        Me.btnGoTo = New DevExpress.XtraBars.BarButtonItem()
        Me.btnShowProperties = New DevExpress.XtraBars.BarButtonItem()
        Me.btnDelete = New DevExpress.XtraBars.BarButtonItem()
        Me.header = New DevExpress.XtraBars.BarButtonItem()
        Me.mainMenuBar = New DevExpress.XtraBars.Bar()
        Me.barAndDockingController1 = New DevExpress.XtraBars.BarAndDockingController(Me.components)
        Me.barDockControl1 = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControl2 = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControl3 = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControl4 = New DevExpress.XtraBars.BarDockControl()
        CType(Me.grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.repositoryPictureEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.popUp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.barAndDockingController1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LblHeader
        '
        Me.HeaderLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.HeaderLabel.Location = New System.Drawing.Point(0, 0)
        Me.HeaderLabel.Size = New System.Drawing.Size(900, 18)
        Me.HeaderLabel.Text = "Autorun Manger"
        '
        'grid
        '
        Me.grid.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.grid.Location = New System.Drawing.Point(3, 68)
        Me.grid.LookAndFeel.UseDefaultLookAndFeel = False
        Me.grid.MainView = Me.gridView
        Me.grid.Name = "grid"
        Me.grid.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.repositoryPictureEdit})
        Me.grid.Size = New System.Drawing.Size(894, 342)
        Me.grid.TabIndex = 9
        Me.grid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gridView})
        '
        'gridView
        '
        Me.gridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.unId, Me.fileIcon, Me.columnName, Me.columnLocation, Me.state, Me.filePath, Me.stateStatus, Me.action})
        Me.gridView.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.gridView.GridControl = Me.grid
        Me.gridView.Name = "gridView"
        Me.gridView.OptionsCustomization.AllowColumnMoving = False
        Me.gridView.OptionsCustomization.AllowFilter = False
        Me.gridView.OptionsCustomization.AllowSort = False
        Me.gridView.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gridView.OptionsView.ShowGroupPanel = False
        Me.gridView.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowForFocusedRow
        AddHandler Me.gridView.CellValueChanged, AddressOf Me.gridView_CellValueChanged
        AddHandler Me.gridView.CustomUnboundColumnData, AddressOf Me.gridView_CustomUnboundColumnData
        AddHandler Me.gridView.DoubleClick, AddressOf Me.fileName_DoubleClick
        '
        'unId
        '
        Me.unId.AppearanceHeader.Options.UseTextOptions = True
        Me.unId.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.unId.Caption = "№"
        Me.unId.FieldName = "№"
        Me.unId.Name = "№"
        Me.unId.OptionsColumn.AllowEdit = False
        Me.unId.OptionsColumn.ReadOnly = True
        Me.unId.UnboundType = DevExpress.Data.UnboundColumnType.Integer
        Me.unId.Visible = True
        Me.unId.VisibleIndex = 0
        Me.unId.Width = 43
        '
        'fileIcon
        '
        Me.fileIcon.AppearanceHeader.Options.UseTextOptions = True
        Me.fileIcon.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.fileIcon.Caption = "№"
        Me.fileIcon.ColumnEdit = Me.repositoryPictureEdit
        Me.fileIcon.FieldName = "aPopUp_fileIcon"
        Me.fileIcon.Name = "aPopUp_fileIcon"
        Me.fileIcon.OptionsColumn.AllowEdit = False
        Me.fileIcon.OptionsColumn.ReadOnly = True
        Me.fileIcon.UnboundType = DevExpress.Data.UnboundColumnType.Object
        Me.fileIcon.Visible = True
        Me.fileIcon.VisibleIndex = 1
        Me.fileIcon.Width = 38
        '
        'repositoryPictureEdit
        '
        Me.repositoryPictureEdit.Name = "repositoryPictureEdit1"
        '
        'columnName
        '
        Me.columnName.AppearanceHeader.Options.UseTextOptions = True
        Me.columnName.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.columnName.Caption = "fItemExecute_btnName"
        Me.columnName.FieldName = "fItemExecute_btnName"
        Me.columnName.Name = "fItemExecute_btnName"
        Me.columnName.OptionsColumn.AllowEdit = False
        Me.columnName.OptionsColumn.ReadOnly = True
        Me.columnName.UnboundType = DevExpress.Data.UnboundColumnType.String
        Me.columnName.Visible = True
        Me.columnName.VisibleIndex = 2
        Me.columnName.Width = 144
        '
        'columnLocation
        '
        Me.columnLocation.AppearanceHeader.Options.UseTextOptions = True
        Me.columnLocation.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.columnLocation.Caption = "fItemExecute_btnLocation"
        Me.columnLocation.FieldName = "fItemExecute_btnName"
        Me.columnLocation.Name = "fItemExecute_btnName"
        Me.columnLocation.OptionsColumn.AllowEdit = False
        Me.columnLocation.OptionsColumn.ReadOnly = True
        Me.columnLocation.UnboundType = DevExpress.Data.UnboundColumnType.Boolean
        Me.columnLocation.Visible = True
        Me.columnLocation.VisibleIndex = 3
        Me.columnLocation.Width = 41
        '
        'state
        '
        Me.state.AppearanceHeader.Options.UseTextOptions = True
        Me.state.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.state.Caption = "fItemExecute_btnName"
        Me.state.FieldName = "fItemExecute_btnName"
        Me.state.Name = "fItemExecute_btnName"
        Me.state.OptionsColumn.AllowEdit = False
        Me.state.OptionsColumn.ReadOnly = True
        Me.state.UnboundType = DevExpress.Data.UnboundColumnType.Boolean
        Me.state.Visible = True
        Me.state.VisibleIndex = 4
        Me.state.Width = 69
        '
        'filePath
        '
        Me.filePath.AppearanceHeader.Options.UseTextOptions = True
        Me.filePath.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.filePath.Caption = "fItemExecute_btnName"
        Me.filePath.FieldName = "fItemExecute_btnLastUsed"
        Me.filePath.Name = "fItemExecute_btnName"
        Me.filePath.OptionsColumn.AllowEdit = False
        Me.filePath.OptionsColumn.ReadOnly = True
        Me.filePath.UnboundType = DevExpress.Data.UnboundColumnType.String
        Me.filePath.Visible = True
        Me.filePath.VisibleIndex = 5
        Me.filePath.Width = 475
        '
        'stateStatus
        '
        Me.stateStatus.AppearanceHeader.Options.UseTextOptions = True
        Me.stateStatus.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.stateStatus.Caption = "fItemExecute_btnState"
        Me.stateStatus.FieldName = "fItemExecute_btnLastUsed"
        Me.stateStatus.Name = "State"
        Me.stateStatus.UnboundType = DevExpress.Data.UnboundColumnType.Boolean
        Me.stateStatus.Visible = True
        Me.stateStatus.VisibleIndex = 6
        Me.stateStatus.Width = 63
        '
        'action
        '
        Me.action.AppearanceHeader.Options.UseTextOptions = True
        Me.action.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.action.Caption = "fItemExecute_msgActionForSelected"
        Me.action.FieldName = "fItemExecute_btnLastTime"
        Me.action.Name = "fItemExecute_btnLastTime"
        Me.action.UnboundType = DevExpress.Data.UnboundColumnType.String
        '
        'popUp
        '
        Me.popUp.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.bar1, Me.mainMenuBar})
        Me.popUp.Controller = Me.barAndDockingController1
        Me.popUp.DockControls.Add(Me.barDockControl1)
        Me.popUp.DockControls.Add(Me.barDockControl2)
        Me.popUp.DockControls.Add(Me.barDockControl3)
        Me.popUp.DockControls.Add(Me.barDockControl4)
        Me.popUp.Form = Me
        Me.popUp.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.btnGoTo, Me.btnShowProperties, Me.btnDelete, Me.header})
        Me.popUp.MainMenu = Me.mainMenuBar
        Me.popUp.MaxItemId = 4
        '
        'bar1
        '
        Me.bar1.BarName = "fItemAutorun_popupMenu"
        Me.bar1.DockCol = 0
        Me.bar1.DockRow = 1
        Me.bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.bar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnGoTo, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnShowProperties, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnDelete, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.header, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph)})
        Me.bar1.Text = "fItemAutorun_popupMenu"
        '
        'btnGoTo
        '
        Me.btnGoTo.Caption = "fItemAutorun_gotoElement"
        Me.btnGoTo.Glyph = CType(resources.GetObject("btnGoTo.Glyph"), System.Drawing.Image)
        Me.btnGoTo.Id = 0
        Me.btnGoTo.Name = "btnGoTo"
        AddHandler Me.btnGoTo.ItemClick, AddressOf Me.LoadTable_Click
        '
        'btnShowProperties
        '
        Me.btnShowProperties.Caption = "aPopUp_gotoAutorunItem"
        Me.btnShowProperties.Glyph = CType(resources.GetObject("btnShowProperties.Glyph"), System.Drawing.Image)
        Me.btnShowProperties.Id = 1
        Me.btnShowProperties.Name = "btnShowProperties"
        AddHandler Me.btnShowProperties.ItemClick, AddressOf Me.ShowProperies_Click
        '
        'btnDelete
        '
        Me.btnDelete.Caption = "fItemAutorun_showProperties"
        Me.btnDelete.Glyph = CType(resources.GetObject("btnDelete.Glyph"), System.Drawing.Image)
        Me.btnDelete.Id = 2
        Me.btnDelete.Name = "btnDelete"
        AddHandler Me.btnDelete.ItemClick, AddressOf Me.DeleteAutorunItem_Click
        '
        'header
        '
        Me.header.Caption = "aPopUp_uninstallSelectedPrograms"
        Me.header.Glyph = CType(resources.GetObject("header.Glyph"), System.Drawing.Image)
        Me.header.Id = 3
        Me.header.Name = "header"
        AddHandler Me.header.ItemClick, AddressOf Me.GoToFile_Click
        '
        'mainMenuBar
        '
        Me.mainMenuBar.BarName = "fItemAutorun_mainMenu"
        Me.mainMenuBar.DockCol = 0
        Me.mainMenuBar.DockRow = 0
        Me.mainMenuBar.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.mainMenuBar.OptionsBar.MultiLine = True
        Me.mainMenuBar.OptionsBar.UseWholeRow = True
        Me.mainMenuBar.Text = "fItemAutorun_mainMenu"
        '
        'barAndDockingController1
        '
        Me.barAndDockingController1.LookAndFeel.SkinName = "Office 2010 Blue"
        Me.barAndDockingController1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.barAndDockingController1.PropertiesBar.AllowLinkLighting = False
        '
        'barDockControl1
        '
        Me.barDockControl1.CausesValidation = False
        Me.barDockControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControl1.Location = New System.Drawing.Point(0, 0)
        Me.barDockControl1.Size = New System.Drawing.Size(900, 67)
        '
        'barDockControl2
        '
        Me.barDockControl2.CausesValidation = False
        Me.barDockControl2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControl2.Location = New System.Drawing.Point(0, 413)
        Me.barDockControl2.Size = New System.Drawing.Size(900, 0)
        '
        'barDockControl3
        '
        Me.barDockControl3.CausesValidation = False
        Me.barDockControl3.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControl3.Location = New System.Drawing.Point(0, 67)
        Me.barDockControl3.Size = New System.Drawing.Size(0, 346)
        '
        'barDockControl4
        '
        Me.barDockControl4.CausesValidation = False
        Me.barDockControl4.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControl4.Location = New System.Drawing.Point(900, 67)
        Me.barDockControl4.Size = New System.Drawing.Size(0, 346)
        '
        'StartupEntriesForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        MyBase.pageTitle = "fbaseAutorunManager"
        Me.Controls.Add(Me.grid)
        Me.Controls.Add(Me.barDockControl3)
        Me.Controls.Add(Me.barDockControl4)
        Me.Controls.Add(Me.barDockControl2)
        Me.Controls.Add(Me.barDockControl1)
        Me.Name = "Autorun"
        Me.Size = New System.Drawing.Size(900, 413)
        AddHandler Me.Load, AddressOf Me.StartupEntriesForm_Load
        Me.Controls.SetChildIndex(Me.barDockControl1, 0)
        Me.Controls.SetChildIndex(Me.barDockControl2, 0)
        Me.Controls.SetChildIndex(Me.barDockControl4, 0)
        Me.Controls.SetChildIndex(Me.barDockControl3, 0)
        Me.Controls.SetChildIndex(Me.grid, 0)
        Me.Controls.SetChildIndex(Me.HeaderLabel, 0)
        CType(Me.grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.repositoryPictureEdit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.popUp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.barAndDockingController1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
