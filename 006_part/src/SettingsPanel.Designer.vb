Partial Class SettingsPanel
    Inherits BaseUserControl

    'UserControl overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Private BarManager As DevExpress.XtraBars.BarManager
    Private SmartLauncherApplicationsBarMain As DevExpress.XtraBars.Bar
    Private HelpBar As DevExpress.XtraBars.Bar
    Private BarDockControlTop As DevExpress.XtraBars.BarDockControl
    Private BarDockControlBottom As DevExpress.XtraBars.BarDockControl
    Private BarDockControlLeft As DevExpress.XtraBars.BarDockControl
    Private BarDockControlRight As DevExpress.XtraBars.BarDockControl
    Private SmartLauncherApplication As DevExpress.XtraTreeList.TreeList
    Private BarManagerDefaultBarAndDockingController As DevExpress.XtraBars.DefaultBarAndDockingController
    Private DirectoryImageList As System.Windows.Forms.ImageList
    Private SoftImageList As System.Windows.Forms.ImageList
    Private colProgramFriendlyName As DevExpress.XtraTreeList.Columns.TreeListColumn
    Private colProgramClassName As DevExpress.XtraTreeList.Columns.TreeListColumn
    Private colProgramFileName As DevExpress.XtraTreeList.Columns.TreeListColumn
    Private treeListColumn4 As DevExpress.XtraTreeList.Columns.TreeListColumn
    Private OpenApplicationFolderBarButtonItem As DevExpress.XtraBars.BarButtonItem
    Private DeleteApplicationBarButtonItem As DevExpress.XtraBars.BarButtonItem
    Private GetCHMHelpFromRegistryButtonItem As DevExpress.XtraBars.BarButtonItem
    Private DeleteCHMHelpEntryFromRegistryButtonItem As DevExpress.XtraBars.BarButtonItem
    Private BarDockControlLeft1 As DevExpress.XtraBars.BarDockControl
    Private BarDockControlRight1 As DevExpress.XtraBars.BarDockControl
    Private BarDockControlBottom1 As DevExpress.XtraBars.BarDockControl
    Private BarDockControlTop1 As DevExpress.XtraBars.BarDockControl
    Private StandaloneBarManager1 As DevExpress.XtraBars.BarManager
    Private StandaloneMainMenuBar As DevExpress.XtraBars.Bar
    Private SmartLauncherPanelControl As DevExpress.XtraEditors.PanelControl
    Private RightPanelGroupControlAppSettings As DevExpress.XtraEditors.GroupControl
    Private LocalPanelGroupControlIconsSettings As DevExpress.XtraEditors.GroupControl
    Private CleanFileRecentHistoriesButton As ActionButton
    Private CleanIECachesButton As ActionButton
    Private CleanBrowserHistoriesButton As ActionButton
    Private CleanRecyclersButton As ActionButton
    Private CleanTempFoldersButton As ActionButton
    Private WindowsReenableGroupBox As System.Windows.Forms.GroupBox
    Private SecurityGroupBox As System.Windows.Forms.GroupBox
    Private DisableWinPCareCenterButton As ActionButton
    Private DisableWinPCareCenterOnSystemStartButton As ActionButton
    Private EnableSmartLauncherAutorunButton As ActionButton
    Private EnableTroubleshootingToolsAutorunButton As ActionButton
    Private SmartLauncherTaskbarGroupBox As System.Windows.Forms.GroupBox
    Private EnableQuickLaunchButton As ActionButton
    Private EnableToolbarsLockButton As ActionButton
    Private SmartCreatorGroupBoxGroup As System.Windows.Forms.GroupBox
    Private AccessToFoldersButton As ActionButton
    Private OptimizationGroupBox As System.Windows.Forms.GroupBox
    Private AvoidFakeAlertsButton As ActionButton
    Private AvoidFakeAlertsProcessesControl As ActionButton
    Private SmartLauncherPictureEdit As DevExpress.XtraEditors.PictureEdit
    Private LauncherOptimizeTweaksDeselectAllPictureEdit As DevExpress.XtraEditors.PictureEdit
    Private appFolderFileBrowser As System.Windows.Forms.FolderBrowserDialog

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.  Do not modify it
    'using the code editor.
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.BarManager = New DevExpress.XtraBars.BarManager(Me.components)
        Me.SmartLauncherApplicationsBarMain = New DevExpress.XtraBars.Bar()
        Me.OpenApplicationFolderBarButtonItem = New DevExpress.XtraBars.BarButtonItem()
        Me.DeleteApplicationBarButtonItem = New DevExpress.XtraBars.BarButtonItem()
        Me.HelpBar = New DevExpress.XtraBars.Bar()
        Me.GetCHMHelpFromRegistryButtonItem = New DevExpress.XtraBars.BarButtonItem()
        Me.DeleteCHMHelpEntryFromRegistryButtonItem = New DevExpress.XtraBars.BarButtonItem()
        Me.BarDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.BarDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.BarDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.BarDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.SmartLauncherApplication = New DevExpress.XtraTreeList.TreeList()
        Me.colProgramFriendlyName = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.colProgramClassName = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.colProgramFileName = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.treeListColumn4 = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.DirectoryImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.BarManagerDefaultBarAndDockingController = New DevExpress.XtraBars.DefaultBarAndDockingController(Me.components)
        Me.SoftImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.StandaloneBarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.StandaloneMainMenuBar = New DevExpress.XtraBars.Bar()
        Me.BarDockControlTop1 = New DevExpress.XtraBars.BarDockControl()
        Me.BarDockControlBottom1 = New DevExpress.XtraBars.BarDockControl()
        Me.BarDockControlLeft1 = New DevExpress.XtraBars.BarDockControl()
        Me.BarDockControlRight1 = New DevExpress.XtraBars.BarDockControl()
        Me.SmartLauncherPanelControl = New DevExpress.XtraEditors.PanelControl()
        Me.RightPanelGroupControlAppSettings = New DevExpress.XtraEditors.GroupControl()
        Me.SmartLauncherPictureEdit = New DevExpress.XtraEditors.PictureEdit()
        Me.CleanIECachesButton = New ActionButton()
        Me.CleanBrowserHistoriesButton = New ActionButton()
        Me.CleanRecyclersButton = New ActionButton()
        Me.CleanTempFoldersButton = New ActionButton()
        Me.CleanFileRecentHistoriesButton = New ActionButton()
        Me.LocalPanelGroupControlIconsSettings = New DevExpress.XtraEditors.GroupControl()
        Me.LauncherOptimizeTweaksDeselectAllPictureEdit = New DevExpress.XtraEditors.PictureEdit()
        Me.SmartLauncherTaskbarGroupBox = New System.Windows.Forms.GroupBox()
        Me.EnableQuickLaunchButton = New ActionButton()
        Me.EnableToolbarsLockButton = New ActionButton()
        Me.SmartCreatorGroupBoxGroup = New System.Windows.Forms.GroupBox()
        Me.AccessToFoldersButton = New ActionButton()
        Me.OptimizationGroupBox = New System.Windows.Forms.GroupBox()
        Me.AvoidFakeAlertsButton = New ActionButton()
        Me.AvoidFakeAlertsProcessesControl = New ActionButton()
        Me.SecurityGroupBox = New System.Windows.Forms.GroupBox()
        Me.DisableWinPCareCenterButton = New ActionButton()
        Me.DisableWinPCareCenterOnSystemStartButton = New ActionButton()
        Me.WindowsReenableGroupBox = New System.Windows.Forms.GroupBox()
        Me.EnableSmartLauncherAutorunButton = New ActionButton()
        Me.EnableTroubleshootingToolsAutorunButton = New ActionButton()
        Me.appFolderFileBrowser = New System.Windows.Forms.FolderBrowserDialog()
        CType(Me.BarManager, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SmartLauncherApplication, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarManagerDefaultBarAndDockingController.Controller, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StandaloneBarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SmartLauncherPanelControl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SmartLauncherPanelControl.SuspendLayout()
        CType(Me.RightPanelGroupControlAppSettings, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RightPanelGroupControlAppSettings.SuspendLayout()
        CType(Me.SmartLauncherPictureEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LocalPanelGroupControlIconsSettings, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LocalPanelGroupControlIconsSettings.SuspendLayout()
        CType(Me.LauncherOptimizeTweaksDeselectAllPictureEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SmartLauncherTaskbarGroupBox.SuspendLayout()
        Me.SmartCreatorGroupBoxGroup.SuspendLayout()
        Me.OptimizationGroupBox.SuspendLayout()
        Me.SecurityGroupBox.SuspendLayout()
        Me.WindowsReenableGroupBox.SuspendLayout()
        Me.SuspendLayout()
        '
        'fh
        '
        Me.HeaderLabel.Location = New System.Drawing.Point(0, 0)
        Me.HeaderLabel.Size = New System.Drawing.Size(863, 18)
        '
        'BarManager
        '
        Me.BarManager.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.SmartLauncherApplicationsBarMain, Me.HelpBar})
        Me.BarManager.DockControls.Add(Me.BarDockControlTop)
        Me.BarManager.DockControls.Add(Me.BarDockControlBottom)
        Me.BarManager.DockControls.Add(Me.BarDockControlLeft)
        Me.BarManager.DockControls.Add(Me.BarDockControlRight)
        Me.BarManager.Form = Me
        Me.BarManager.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.OpenApplicationFolderBarButtonItem, Me.DeleteApplicationBarButtonItem, Me.GetCHMHelpFromRegistryButtonItem, Me.DeleteCHMHelpEntryFromRegistryButtonItem})
        Me.BarManager.MainMenu = Me.HelpBar
        Me.BarManager.MaxItemId = 4
        '
        'SmartLauncherApplicationsBarMain
        '
        Me.SmartLauncherApplicationsBarMain.BarName = ""
        Me.SmartLauncherApplicationsBarMain.DockCol = 0
        Me.SmartLauncherApplicationsBarMain.DockRow = 1
        Me.SmartLauncherApplicationsBarMain.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.SmartLauncherApplicationsBarMain.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.OpenApplicationFolderBarButtonItem, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.DeleteApplicationBarButtonItem, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph)})
        Me.SmartLauncherApplicationsBarMain.Text = ""
        '
        'OpenApplicationFolderBarButtonItem
        '
        Me.OpenApplicationFolderBarButtonItem.Caption = ""
        Me.OpenApplicationFolderBarButtonItem.Id = 0
        Me.OpenApplicationFolderBarButtonItem.Name = ""
        AddHandler Me.OpenApplicationFolderBarButtonItem.ItemClick, AddressOf Me.OpenApplicationFolderBarButtonItem_ItemClick
        '
        'DeleteApplicationBarButtonItem
        '
        Me.DeleteApplicationBarButtonItem.Caption = ""
        Me.DeleteApplicationBarButtonItem.Id = 1
        Me.DeleteApplicationBarButtonItem.Name = ""
        AddHandler Me.DeleteApplicationBarButtonItem.ItemClick, AddressOf Me.DeleteApplicationBarButtonItem_ItemClick
        '
        'HelpBar
        '
        Me.HelpBar.BarName = ""
        Me.HelpBar.DockCol = 0
        Me.HelpBar.DockRow = 0
        Me.HelpBar.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.HelpBar.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.GetCHMHelpFromRegistryButtonItem, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.DeleteCHMHelpEntryFromRegistryButtonItem, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph)})
        Me.HelpBar.OptionsBar.UseWholeRow = True
        Me.HelpBar.Text = ""
        '
        'GetCHMHelpFromRegistryButtonItem
        '
        Me.GetCHMHelpFromRegistryButtonItem.Caption = ""
        Me.GetCHMHelpFromRegistryButtonItem.Id = 2
        Me.GetCHMHelpFromRegistryButtonItem.Name = ""
        AddHandler Me.GetCHMHelpFromRegistryButtonItem.ItemClick, AddressOf Me.GetCHMHelpFromRegistryButtonItem_ItemClick
        '
        'DeleteCHMHelpEntryFromRegistryButtonItem
        '
        Me.DeleteCHMHelpEntryFromRegistryButtonItem.Caption = ""
        Me.DeleteCHMHelpEntryFromRegistryButtonItem.Id = 3
        Me.DeleteCHMHelpEntryFromRegistryButtonItem.Name = ""
        AddHandler Me.DeleteCHMHelpEntryFromRegistryButtonItem.ItemClick, AddressOf Me.DeleteCHMHelpEntryFromRegistryButtonItem_ItemClick
        '
        'BarDockControlTop
        '
        Me.BarDockControlTop.CausesValidation = False
        Me.BarDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.BarDockControlTop.Location = New System.Drawing.Point(0, 22)
        Me.BarDockControlTop.Size = New System.Drawing.Size(863, 49)
        '
        'BarDockControlBottom
        '
        Me.BarDockControlBottom.CausesValidation = False
        Me.BarDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BarDockControlBottom.Location = New System.Drawing.Point(0, 719)
        Me.BarDockControlBottom.Size = New System.Drawing.Size(863, 0)
        '
        'BarDockControlLeft
        '
        Me.BarDockControlLeft.CausesValidation = False
        Me.BarDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.BarDockControlLeft.Location = New System.Drawing.Point(0, 71)
        Me.BarDockControlLeft.Size = New System.Drawing.Size(0, 648)
        '
        'BarDockControlRight
        '
        Me.BarDockControlRight.CausesValidation = False
        Me.BarDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.BarDockControlRight.Location = New System.Drawing.Point(863, 71)
        Me.BarDockControlRight.Size = New System.Drawing.Size(0, 648)
        '
        'SmartLauncherApplication
        '
        Me.SmartLauncherApplication.Appearance.Empty.BackColor = System.Drawing.Color.White
        Me.SmartLauncherApplication.Appearance.Empty.Options.UseBackColor = True
        Me.SmartLauncherApplication.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(231, 242, 254)
        Me.SmartLauncherApplication.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black
        Me.SmartLauncherApplication.Appearance.EvenRow.Options.UseBackColor = True
        Me.SmartLauncherApplication.Appearance.EvenRow.Options.UseForeColor = True
        Me.SmartLauncherApplication.Appearance.FocusedCell.BackColor = System.Drawing.Color.White
        Me.SmartLauncherApplication.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Black
        Me.SmartLauncherApplication.Appearance.FocusedCell.Options.UseBackColor = True
        Me.SmartLauncherApplication.Appearance.FocusedCell.Options.UseForeColor = True
        Me.SmartLauncherApplication.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(49, 106, 197)
        Me.SmartLauncherApplication.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.SmartLauncherApplication.Appearance.FocusedRow.Options.UseBackColor = True
        Me.SmartLauncherApplication.Appearance.FocusedRow.Options.UseForeColor = True
        Me.SmartLauncherApplication.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(221, 236, 254)
        Me.SmartLauncherApplication.Appearance.FooterPanel.BackColor2 = System.Drawing.Color.FromArgb(132, 171, 228)
        Me.SmartLauncherApplication.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(221, 236, 254)
        Me.SmartLauncherApplication.Appearance.FooterPanel.ForeColor = System.Drawing.Color.Black
        Me.SmartLauncherApplication.Appearance.FooterPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.SmartLauncherApplication.Appearance.FooterPanel.Options.UseBackColor = True
        Me.SmartLauncherApplication.Appearance.FooterPanel.Options.UseBorderColor = True
        Me.SmartLauncherApplication.Appearance.FooterPanel.Options.UseForeColor = True
        Me.SmartLauncherApplication.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(193, 216, 247)
        Me.SmartLauncherApplication.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(193, 216, 247)
        Me.SmartLauncherApplication.Appearance.GroupButton.ForeColor = System.Drawing.Color.Black
        Me.SmartLauncherApplication.Appearance.GroupButton.Options.UseBackColor = True
        Me.SmartLauncherApplication.Appearance.GroupButton.Options.UseBorderColor = True
        Me.SmartLauncherApplication.Appearance.GroupButton.Options.UseForeColor = True
        Me.SmartLauncherApplication.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(193, 216, 247)
        Me.SmartLauncherApplication.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(193, 216, 247)
        Me.SmartLauncherApplication.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black
        Me.SmartLauncherApplication.Appearance.GroupFooter.Options.UseBackColor = True
        Me.SmartLauncherApplication.Appearance.GroupFooter.Options.UseBorderColor = True
        Me.SmartLauncherApplication.Appearance.GroupFooter.Options.UseForeColor = True
        Me.SmartLauncherApplication.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(221, 236, 254)
        Me.SmartLauncherApplication.Appearance.HeaderPanel.BackColor2 = System.Drawing.Color.FromArgb(132, 171, 228)
        Me.SmartLauncherApplication.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(221, 236, 254)
        Me.SmartLauncherApplication.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black
        Me.SmartLauncherApplication.Appearance.HeaderPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.SmartLauncherApplication.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.SmartLauncherApplication.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.SmartLauncherApplication.Appearance.HeaderPanel.Options.UseForeColor = True
        Me.SmartLauncherApplication.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(106, 153, 228)
        Me.SmartLauncherApplication.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.FromArgb(208, 224, 251)
        Me.SmartLauncherApplication.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.SmartLauncherApplication.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.SmartLauncherApplication.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(99, 127, 196)
        Me.SmartLauncherApplication.Appearance.HorzLine.Options.UseBackColor = True
        Me.SmartLauncherApplication.Appearance.OddRow.BackColor = System.Drawing.Color.White
        Me.SmartLauncherApplication.Appearance.OddRow.ForeColor = System.Drawing.Color.Black
        Me.SmartLauncherApplication.Appearance.OddRow.Options.UseBackColor = True
        Me.SmartLauncherApplication.Appearance.OddRow.Options.UseForeColor = True
        Me.SmartLauncherApplication.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(249, 252, 255)
        Me.SmartLauncherApplication.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(88, 129, 185)
        Me.SmartLauncherApplication.Appearance.Preview.Options.UseBackColor = True
        Me.SmartLauncherApplication.Appearance.Preview.Options.UseForeColor = True
        Me.SmartLauncherApplication.Appearance.Row.BackColor = System.Drawing.Color.White
        Me.SmartLauncherApplication.Appearance.Row.ForeColor = System.Drawing.Color.Black
        Me.SmartLauncherApplication.Appearance.Row.Options.UseBackColor = True
        Me.SmartLauncherApplication.Appearance.Row.Options.UseForeColor = True
        Me.SmartLauncherApplication.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(69, 126, 217)
        Me.SmartLauncherApplication.Appearance.SelectedRow.ForeColor = System.Drawing.Color.White
        Me.SmartLauncherApplication.Appearance.SelectedRow.Options.UseBackColor = True
        Me.SmartLauncherApplication.Appearance.SelectedRow.Options.UseForeColor = True
        Me.SmartLauncherApplication.Appearance.TreeLine.BackColor = System.Drawing.Color.FromArgb(59, 97, 156)
        Me.SmartLauncherApplication.Appearance.TreeLine.Options.UseBackColor = True
        Me.SmartLauncherApplication.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(99, 127, 196)
        Me.SmartLauncherApplication.Appearance.VertLine.Options.UseBackColor = True
        Me.SmartLauncherApplication.Columns.AddRange(New DevExpress.XtraTreeList.Columns.TreeListColumn() {Me.colProgramFriendlyName, Me.colProgramClassName, Me.colProgramFileName, Me.treeListColumn4})
        Me.SmartLauncherApplication.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SmartLauncherApplication.Location = New System.Drawing.Point(0, 71)
        Me.SmartLauncherApplication.LookAndFeel.SkinName = ""
        Me.SmartLauncherApplication.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SmartLauncherApplication.Name = ""
        Me.SmartLauncherApplication.OptionsBehavior.Editable = False
        Me.SmartLauncherApplication.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.SmartLauncherApplication.OptionsView.AutoWidth = False
        Me.SmartLauncherApplication.OptionsView.EnableAppearanceEvenRow = True
        Me.SmartLauncherApplication.OptionsView.EnableAppearanceOddRow = True
        Me.SmartLauncherApplication.SelectImageList = Me.DirectoryImageList
        Me.SmartLauncherApplication.Size = New System.Drawing.Size(863, 648)
        Me.SmartLauncherApplication.TabIndex = 4
        AddHandler Me.SmartLauncherApplication.FocusedNodeChanged, AddressOf Me.SmartLauncherApplication_FocusedNodeChanged
        '
        'colProgramFriendlyName
        '
        Me.colProgramFriendlyName.Caption = ""
        Me.colProgramFriendlyName.FieldName = ""
        Me.colProgramFriendlyName.MinWidth = 207
        Me.colProgramFriendlyName.Name = ""
        Me.colProgramFriendlyName.Visible = True
        Me.colProgramFriendlyName.VisibleIndex = 0
        Me.colProgramFriendlyName.Width = 339
        '
        'colProgramClassName
        '
        Me.colProgramClassName.Caption = ""
        Me.colProgramClassName.FieldName = ""
        Me.colProgramClassName.Name = ""
        Me.colProgramClassName.Visible = True
        Me.colProgramClassName.VisibleIndex = 1
        Me.colProgramClassName.Width = 540
        '
        'colProgramFileName
        '
        Me.colProgramFileName.Caption = ""
        Me.colProgramFileName.FieldName = ""
        Me.colProgramFileName.Name = ""
        '
        'treeListColumn4
        '
        Me.treeListColumn4.Caption = ""
        Me.treeListColumn4.FieldName = ""
        Me.treeListColumn4.Name = ""
        '
        'DirectoryImageList
        '
        Me.DirectoryImageList.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.DirectoryImageList.ImageSize = New System.Drawing.Size(16, 16)
        Me.DirectoryImageList.TransparentColor = System.Drawing.Color.Transparent
        '
        'BarManagerDefaultBarAndDockingController
        '
        Me.BarManagerDefaultBarAndDockingController.Controller.LookAndFeel.SkinName = ""
        Me.BarManagerDefaultBarAndDockingController.Controller.LookAndFeel.UseDefaultLookAndFeel = False
        '
        'SoftImageList
        '
        Me.SoftImageList.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.SoftImageList.ImageSize = New System.Drawing.Size(16, 16)
        Me.SoftImageList.TransparentColor = System.Drawing.Color.Transparent
        '
        'StandaloneBarManager1
        '
        Me.StandaloneBarManager1.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.StandaloneMainMenuBar})
        Me.StandaloneBarManager1.DockControls.Add(Me.BarDockControlTop1)
        Me.StandaloneBarManager1.DockControls.Add(Me.BarDockControlBottom1)
        Me.StandaloneBarManager1.DockControls.Add(Me.BarDockControlLeft1)
        Me.StandaloneBarManager1.DockControls.Add(Me.BarDockControlRight1)
        Me.StandaloneBarManager1.Form = Me
        Me.StandaloneBarManager1.MainMenu = Me.StandaloneMainMenuBar
        Me.StandaloneBarManager1.MaxItemId = 0
        '
        'StandaloneMainMenuBar
        '
        Me.StandaloneMainMenuBar.BarName = ""
        Me.StandaloneMainMenuBar.DockCol = 0
        Me.StandaloneMainMenuBar.DockRow = 0
        Me.StandaloneMainMenuBar.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.StandaloneMainMenuBar.OptionsBar.MultiLine = True
        Me.StandaloneMainMenuBar.OptionsBar.UseWholeRow = True
        Me.StandaloneMainMenuBar.Text = ""
        '
        'BarDockControlTop1
        '
        Me.BarDockControlTop1.CausesValidation = False
        Me.BarDockControlTop1.Dock = System.Windows.Forms.DockStyle.Top
        Me.BarDockControlTop1.Location = New System.Drawing.Point(0, 0)
        Me.BarDockControlTop1.Size = New System.Drawing.Size(863, 22)
        '
        'BarDockControlBottom1
        '
        Me.BarDockControlBottom1.CausesValidation = False
        Me.BarDockControlBottom1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BarDockControlBottom1.Location = New System.Drawing.Point(0, 719)
        Me.BarDockControlBottom1.Size = New System.Drawing.Size(863, 0)
        '
        'BarDockControlLeft1
        '
        Me.BarDockControlLeft1.CausesValidation = False
        Me.BarDockControlLeft1.Dock = System.Windows.Forms.DockStyle.Left
        Me.BarDockControlLeft1.Location = New System.Drawing.Point(0, 22)
        Me.BarDockControlLeft1.Size = New System.Drawing.Size(0, 697)
        '
        'BarDockControlRight1
        '
        Me.BarDockControlRight1.CausesValidation = False
        Me.BarDockControlRight1.Dock = System.Windows.Forms.DockStyle.Right
        Me.BarDockControlRight1.Location = New System.Drawing.Point(863, 22)
        Me.BarDockControlRight1.Size = New System.Drawing.Size(0, 697)
        '
        'SmartLauncherPanelControl
        '
        Me.SmartLauncherPanelControl.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SmartLauncherPanelControl.Controls.Add(Me.RightPanelGroupControlAppSettings)
        Me.SmartLauncherPanelControl.Controls.Add(Me.LocalPanelGroupControlIconsSettings)
        Me.SmartLauncherPanelControl.FireScrollEventOnMouseWheel = True
        Me.SmartLauncherPanelControl.Location = New System.Drawing.Point(0, 48)
        Me.SmartLauncherPanelControl.Name = ""
        Me.SmartLauncherPanelControl.Size = New System.Drawing.Size(863, 668)
        Me.SmartLauncherPanelControl.TabIndex = 14
        '
        'RightPanelGroupControlAppSettings
        '
        Me.RightPanelGroupControlAppSettings.Controls.Add(Me.SmartLauncherPictureEdit)
        Me.RightPanelGroupControlAppSettings.Controls.Add(Me.CleanIECachesButton)
        Me.RightPanelGroupControlAppSettings.Controls.Add(Me.CleanBrowserHistoriesButton)
        Me.RightPanelGroupControlAppSettings.Controls.Add(Me.CleanRecyclersButton)
        Me.RightPanelGroupControlAppSettings.Controls.Add(Me.CleanTempFoldersButton)
        Me.RightPanelGroupControlAppSettings.Controls.Add(Me.CleanFileRecentHistoriesButton)
        Me.RightPanelGroupControlAppSettings.Location = New System.Drawing.Point(5, 290)
        Me.RightPanelGroupControlAppSettings.LookAndFeel.SkinName = ""
        Me.RightPanelGroupControlAppSettings.LookAndFeel.UseDefaultLookAndFeel = False
        Me.RightPanelGroupControlAppSettings.Name = ""
        Me.RightPanelGroupControlAppSettings.Size = New System.Drawing.Size(808, 161)
        Me.RightPanelGroupControlAppSettings.TabIndex = 1
        Me.RightPanelGroupControlAppSettings.Text = ""
        '
        'SmartLauncherPictureEdit
        '
        Me.SmartLauncherPictureEdit.Location = New System.Drawing.Point(14, 45)
        Me.SmartLauncherPictureEdit.Name = ""
        Me.SmartLauncherPictureEdit.Size = New System.Drawing.Size(90, 90)
        Me.SmartLauncherPictureEdit.TabIndex = 11
        '
        'CleanIECachesButton
        '
        Me.CleanIECachesButton.Appearance.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CleanIECachesButton.Appearance.Options.UseForeColor = True
        Me.CleanIECachesButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.CleanIECachesButton.Location = New System.Drawing.Point(463, 71)
        Me.CleanIECachesButton.LookAndFeel.SkinName = ""
        Me.CleanIECachesButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me.CleanIECachesButton.Name = ""
        Me.CleanIECachesButton.Size = New System.Drawing.Size(327, 27)
        Me.CleanIECachesButton.TabIndex = 4
        Me.CleanIECachesButton.Text = ""
        Me.CleanIECachesButton.a = Nothing
        AddHandler Me.CleanIECachesButton.Click, AddressOf Me.CleanIECachesButton_Click
        '
        'CleanBrowserHistoriesButton
        '
        Me.CleanBrowserHistoriesButton.Appearance.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CleanBrowserHistoriesButton.Appearance.Options.UseForeColor = True
        Me.CleanBrowserHistoriesButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.CleanBrowserHistoriesButton.Location = New System.Drawing.Point(463, 38)
        Me.CleanBrowserHistoriesButton.LookAndFeel.SkinName = ""
        Me.CleanBrowserHistoriesButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me.CleanBrowserHistoriesButton.Name = ""
        Me.CleanBrowserHistoriesButton.Size = New System.Drawing.Size(327, 27)
        Me.CleanBrowserHistoriesButton.TabIndex = 3
        Me.CleanBrowserHistoriesButton.Text = ""
        Me.CleanBrowserHistoriesButton.a = Nothing
        AddHandler Me.CleanBrowserHistoriesButton.Click, AddressOf Me.CleanBrowserHistoriesButton_Click
        '
        'CleanRecyclersButton
        '
        Me.CleanRecyclersButton.Appearance.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CleanRecyclersButton.Appearance.Options.UseForeColor = True
        Me.CleanRecyclersButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.CleanRecyclersButton.Location = New System.Drawing.Point(116, 123)
        Me.CleanRecyclersButton.LookAndFeel.SkinName = ""
        Me.CleanRecyclersButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me.CleanRecyclersButton.Name = ""
        Me.CleanRecyclersButton.Size = New System.Drawing.Size(327, 27)
        Me.CleanRecyclersButton.TabIndex = 2
        Me.CleanRecyclersButton.Text = ""
        Me.CleanRecyclersButton.a = Nothing
        AddHandler Me.CleanRecyclersButton.Click, AddressOf Me.CleanRecyclersButton_Click
        '
        'CleanTempFoldersButton
        '
        Me.CleanTempFoldersButton.Appearance.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CleanTempFoldersButton.Appearance.Options.UseForeColor = True
        Me.CleanTempFoldersButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.CleanTempFoldersButton.Location = New System.Drawing.Point(116, 80)
        Me.CleanTempFoldersButton.LookAndFeel.SkinName = ""
        Me.CleanTempFoldersButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me.CleanTempFoldersButton.Name = ""
        Me.CleanTempFoldersButton.Size = New System.Drawing.Size(327, 27)
        Me.CleanTempFoldersButton.TabIndex = 1
        Me.CleanTempFoldersButton.Text = ""
        Me.CleanTempFoldersButton.a = Nothing
        AddHandler Me.CleanTempFoldersButton.Click, AddressOf Me.CleanTempFoldersButton_Click
        '
        'CleanFileRecentHistoriesButton
        '
        Me.CleanFileRecentHistoriesButton.Appearance.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CleanFileRecentHistoriesButton.Appearance.Options.UseForeColor = True
        Me.CleanFileRecentHistoriesButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.CleanFileRecentHistoriesButton.Location = New System.Drawing.Point(116, 38)
        Me.CleanFileRecentHistoriesButton.LookAndFeel.SkinName = ""
        Me.CleanFileRecentHistoriesButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me.CleanFileRecentHistoriesButton.Name = ""
        Me.CleanFileRecentHistoriesButton.Size = New System.Drawing.Size(327, 27)
        Me.CleanFileRecentHistoriesButton.TabIndex = 0
        Me.CleanFileRecentHistoriesButton.Text = ""
        Me.CleanFileRecentHistoriesButton.a = Nothing
        AddHandler Me.CleanFileRecentHistoriesButton.Click, AddressOf Me.CleanFileRecentHistoriesButton_Click
        '
        'LocalPanelGroupControlIconsSettings
        '
        Me.LocalPanelGroupControlIconsSettings.Controls.Add(Me.LauncherOptimizeTweaksDeselectAllPictureEdit)
        Me.LocalPanelGroupControlIconsSettings.Controls.Add(Me.SmartLauncherTaskbarGroupBox)
        Me.LocalPanelGroupControlIconsSettings.Controls.Add(Me.SmartCreatorGroupBoxGroup)
        Me.LocalPanelGroupControlIconsSettings.Controls.Add(Me.OptimizationGroupBox)
        Me.LocalPanelGroupControlIconsSettings.Controls.Add(Me.SecurityGroupBox)
        Me.LocalPanelGroupControlIconsSettings.Controls.Add(Me.WindowsReenableGroupBox)
        Me.LocalPanelGroupControlIconsSettings.Location = New System.Drawing.Point(5, 5)
        Me.LocalPanelGroupControlIconsSettings.LookAndFeel.SkinName = ""
        Me.LocalPanelGroupControlIconsSettings.LookAndFeel.UseDefaultLookAndFeel = False
        Me.LocalPanelGroupControlIconsSettings.Name = ""
        Me.LocalPanelGroupControlIconsSettings.Size = New System.Drawing.Size(808, 279)
        Me.LocalPanelGroupControlIconsSettings.TabIndex = 0
        Me.LocalPanelGroupControlIconsSettings.Text = ""
        '
        'LauncherOptimizeTweaksDeselectAllPictureEdit
        '
        Me.LauncherOptimizeTweaksDeselectAllPictureEdit.Location = New System.Drawing.Point(14, 36)
        Me.LauncherOptimizeTweaksDeselectAllPictureEdit.Name = ""
        Me.LauncherOptimizeTweaksDeselectAllPictureEdit.Size = New System.Drawing.Size(90, 90)
        Me.LauncherOptimizeTweaksDeselectAllPictureEdit.TabIndex = 10
        '
        'SmartLauncherTaskbarGroupBox
        '
        Me.SmartLauncherTaskbarGroupBox.Controls.Add(Me.EnableQuickLaunchButton)
        Me.SmartLauncherTaskbarGroupBox.Controls.Add(Me.EnableToolbarsLockButton)
        Me.SmartLauncherTaskbarGroupBox.Location = New System.Drawing.Point(457, 118)
        Me.SmartLauncherTaskbarGroupBox.Name = ""
        Me.SmartLauncherTaskbarGroupBox.Size = New System.Drawing.Size(342, 89)
        Me.SmartLauncherTaskbarGroupBox.TabIndex = 9
        Me.SmartLauncherTaskbarGroupBox.TabStop = False
        Me.SmartLauncherTaskbarGroupBox.Text = ""
        '
        'EnableQuickLaunchButton
        '
        Me.EnableQuickLaunchButton.Appearance.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EnableQuickLaunchButton.Appearance.Options.UseForeColor = True
        Me.EnableQuickLaunchButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.EnableQuickLaunchButton.Location = New System.Drawing.Point(6, 52)
        Me.EnableQuickLaunchButton.LookAndFeel.SkinName = ""
        Me.EnableQuickLaunchButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me.EnableQuickLaunchButton.Name = ""
        Me.EnableQuickLaunchButton.Size = New System.Drawing.Size(327, 27)
        Me.EnableQuickLaunchButton.TabIndex = 6
        Me.EnableQuickLaunchButton.Text = ""
        Me.EnableQuickLaunchButton.a = Nothing
        AddHandler Me.EnableQuickLaunchButton.Click, AddressOf Me.EnableQuickLaunchButton_Click
        '
        'EnableToolbarsLockButton
        '
        Me.EnableToolbarsLockButton.Appearance.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EnableToolbarsLockButton.Appearance.Options.UseForeColor = True
        Me.EnableToolbarsLockButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.EnableToolbarsLockButton.Location = New System.Drawing.Point(6, 19)
        Me.EnableToolbarsLockButton.LookAndFeel.SkinName = ""
        Me.EnableToolbarsLockButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me.EnableToolbarsLockButton.Name = ""
        Me.EnableToolbarsLockButton.Size = New System.Drawing.Size(327, 27)
        Me.EnableToolbarsLockButton.TabIndex = 5
        Me.EnableToolbarsLockButton.Text = ""
        Me.EnableToolbarsLockButton.a = Nothing
        AddHandler Me.EnableToolbarsLockButton.Click, AddressOf Me.EnableToolbarsLockButton_Click
        '
        'SmartCreatorGroupBoxGroup
        '
        Me.SmartCreatorGroupBoxGroup.Controls.Add(Me.AccessToFoldersButton)
        Me.SmartCreatorGroupBoxGroup.Location = New System.Drawing.Point(110, 213)
        Me.SmartCreatorGroupBoxGroup.Name = ""
        Me.SmartCreatorGroupBoxGroup.Size = New System.Drawing.Size(341, 56)
        Me.SmartCreatorGroupBoxGroup.TabIndex = 7
        Me.SmartCreatorGroupBoxGroup.TabStop = False
        Me.SmartCreatorGroupBoxGroup.Text = ""
        '
        'AccessToFoldersButton
        '
        Me.AccessToFoldersButton.Appearance.ForeColor = System.Drawing.SystemColors.ControlText
        Me.AccessToFoldersButton.Appearance.Options.UseForeColor = True
        Me.AccessToFoldersButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.AccessToFoldersButton.Location = New System.Drawing.Point(6, 19)
        Me.AccessToFoldersButton.LookAndFeel.SkinName = ""
        Me.AccessToFoldersButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me.AccessToFoldersButton.Name = ""
        Me.AccessToFoldersButton.Size = New System.Drawing.Size(327, 27)
        Me.AccessToFoldersButton.TabIndex = 6
        Me.AccessToFoldersButton.Text = ""
        Me.AccessToFoldersButton.a = Nothing
        AddHandler Me.AccessToFoldersButton.Click, AddressOf Me.ChooseFolderToAddFileFolder
        '
        'OptimizationGroupBox
        '
        Me.OptimizationGroupBox.Controls.Add(Me.AvoidFakeAlertsButton)
        Me.OptimizationGroupBox.Controls.Add(Me.AvoidFakeAlertsProcessesControl)
        Me.OptimizationGroupBox.Location = New System.Drawing.Point(457, 24)
        Me.OptimizationGroupBox.Name = ""
        Me.OptimizationGroupBox.Size = New System.Drawing.Size(342, 88)
        Me.OptimizationGroupBox.TabIndex = 8
        Me.OptimizationGroupBox.TabStop = False
        Me.OptimizationGroupBox.Text = ""
        '
        'AvoidFakeAlertsButton
        '
        Me.AvoidFakeAlertsButton.Appearance.ForeColor = System.Drawing.SystemColors.ControlText
        Me.AvoidFakeAlertsButton.Appearance.Options.UseForeColor = True
        Me.AvoidFakeAlertsButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.AvoidFakeAlertsButton.Location = New System.Drawing.Point(6, 52)
        Me.AvoidFakeAlertsButton.LookAndFeel.SkinName = ""
        Me.AvoidFakeAlertsButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me.AvoidFakeAlertsButton.Name = ""
        Me.AvoidFakeAlertsButton.Size = New System.Drawing.Size(327, 27)
        Me.AvoidFakeAlertsButton.TabIndex = 6
        Me.AvoidFakeAlertsButton.Text = ""
        Me.AvoidFakeAlertsButton.a = Nothing
        AddHandler Me.AvoidFakeAlertsButton.Click, AddressOf Me.AvoidFakeAlertsButton_Click
        '
        'AvoidFakeAlertsProcessesControl
        '
        Me.AvoidFakeAlertsProcessesControl.Appearance.ForeColor = System.Drawing.SystemColors.ControlText
        Me.AvoidFakeAlertsProcessesControl.Appearance.Options.UseForeColor = True
        Me.AvoidFakeAlertsProcessesControl.Cursor = System.Windows.Forms.Cursors.Default
        Me.AvoidFakeAlertsProcessesControl.Location = New System.Drawing.Point(6, 19)
        Me.AvoidFakeAlertsProcessesControl.LookAndFeel.SkinName = ""
        Me.AvoidFakeAlertsProcessesControl.LookAndFeel.UseDefaultLookAndFeel = False
        Me.AvoidFakeAlertsProcessesControl.Name = ""
        Me.AvoidFakeAlertsProcessesControl.Size = New System.Drawing.Size(327, 27)
        Me.AvoidFakeAlertsProcessesControl.TabIndex = 5
        Me.AvoidFakeAlertsProcessesControl.Text = ""
        Me.AvoidFakeAlertsProcessesControl.a = Nothing
        AddHandler Me.AvoidFakeAlertsProcessesControl.Click, AddressOf Me.AvoidFakeAlertsProcessesControl_Click
        '
        'SecurityGroupBox
        '
        Me.SecurityGroupBox.Controls.Add(Me.DisableWinPCareCenterButton)
        Me.SecurityGroupBox.Controls.Add(Me.DisableWinPCareCenterOnSystemStartButton)
        Me.SecurityGroupBox.Location = New System.Drawing.Point(110, 118)
        Me.SecurityGroupBox.Name = ""
        Me.SecurityGroupBox.Size = New System.Drawing.Size(341, 89)
        Me.SecurityGroupBox.TabIndex = 7
        Me.SecurityGroupBox.TabStop = False
        Me.SecurityGroupBox.Text = ""
        '
        'DisableWinPCareCenterButton
        '
        Me.DisableWinPCareCenterButton.Appearance.ForeColor = System.Drawing.SystemColors.ControlText
        Me.DisableWinPCareCenterButton.Appearance.Options.UseForeColor = True
        Me.DisableWinPCareCenterButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.DisableWinPCareCenterButton.Location = New System.Drawing.Point(6, 52)
        Me.DisableWinPCareCenterButton.LookAndFeel.SkinName = ""
        Me.DisableWinPCareCenterButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me.DisableWinPCareCenterButton.Name = ""
        Me.DisableWinPCareCenterButton.Size = New System.Drawing.Size(327, 27)
        Me.DisableWinPCareCenterButton.TabIndex = 6
        Me.DisableWinPCareCenterButton.Text = ""
        Me.DisableWinPCareCenterButton.a = Nothing
        AddHandler Me.DisableWinPCareCenterButton.Click, AddressOf Me.DisableWinPCareCenterButton_Click
        '
        'DisableWinPCareCenterOnSystemStartButton
        '
        Me.DisableWinPCareCenterOnSystemStartButton.Appearance.ForeColor = System.Drawing.SystemColors.ControlText
        Me.DisableWinPCareCenterOnSystemStartButton.Appearance.Options.UseForeColor = True
        Me.DisableWinPCareCenterOnSystemStartButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.DisableWinPCareCenterOnSystemStartButton.Location = New System.Drawing.Point(6, 19)
        Me.DisableWinPCareCenterOnSystemStartButton.LookAndFeel.SkinName = ""
        Me.DisableWinPCareCenterOnSystemStartButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me.DisableWinPCareCenterOnSystemStartButton.Name = ""
        Me.DisableWinPCareCenterOnSystemStartButton.Size = New System.Drawing.Size(327, 27)
        Me.DisableWinPCareCenterOnSystemStartButton.TabIndex = 5
        Me.DisableWinPCareCenterOnSystemStartButton.Text = ""
        Me.DisableWinPCareCenterOnSystemStartButton.a = Nothing
        AddHandler Me.DisableWinPCareCenterOnSystemStartButton.Click, AddressOf Me.DisableWinPCareCenterOnSystemStartButton_Click
        '
        'WindowsReenableGroupBox
        '
        Me.WindowsReenableGroupBox.Controls.Add(Me.EnableSmartLauncherAutorunButton)
        Me.WindowsReenableGroupBox.Controls.Add(Me.EnableTroubleshootingToolsAutorunButton)
        Me.WindowsReenableGroupBox.Location = New System.Drawing.Point(110, 24)
        Me.WindowsReenableGroupBox.Name = ""
        Me.WindowsReenableGroupBox.Size = New System.Drawing.Size(341, 88)
        Me.WindowsReenableGroupBox.TabIndex = 3
        Me.WindowsReenableGroupBox.TabStop = False
        Me.WindowsReenableGroupBox.Text = ""
        '
        'EnableSmartLauncherAutorunButton
        '
        Me.EnableSmartLauncherAutorunButton.Appearance.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EnableSmartLauncherAutorunButton.Appearance.Options.UseForeColor = True
        Me.EnableSmartLauncherAutorunButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.EnableSmartLauncherAutorunButton.Location = New System.Drawing.Point(6, 52)
        Me.EnableSmartLauncherAutorunButton.LookAndFeel.SkinName = ""
        Me.EnableSmartLauncherAutorunButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me.EnableSmartLauncherAutorunButton.Name = ""
        Me.EnableSmartLauncherAutorunButton.Size = New System.Drawing.Size(327, 27)
        Me.EnableSmartLauncherAutorunButton.TabIndex = 6
        Me.EnableSmartLauncherAutorunButton.Text = ""
        Me.EnableSmartLauncherAutorunButton.a = Nothing
        AddHandler Me.EnableSmartLauncherAutorunButton.Click, AddressOf Me.EnableSmartLauncherAutorunButton_Click
        '
        'EnableTroubleshootingToolsAutorunButton
        '
        Me.EnableTroubleshootingToolsAutorunButton.Appearance.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EnableTroubleshootingToolsAutorunButton.Appearance.Options.UseForeColor = True
        Me.EnableTroubleshootingToolsAutorunButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.EnableTroubleshootingToolsAutorunButton.Location = New System.Drawing.Point(6, 19)
        Me.EnableTroubleshootingToolsAutorunButton.LookAndFeel.SkinName = ""
        Me.EnableTroubleshootingToolsAutorunButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me.EnableTroubleshootingToolsAutorunButton.Name = ""
        Me.EnableTroubleshootingToolsAutorunButton.Size = New System.Drawing.Size(327, 27)
        Me.EnableTroubleshootingToolsAutorunButton.TabIndex = 5
        Me.EnableTroubleshootingToolsAutorunButton.Text = ""
        Me.EnableTroubleshootingToolsAutorunButton.a = Nothing
        AddHandler Me.EnableTroubleshootingToolsAutorunButton.Click, AddressOf Me.EnableTroubleshootingToolsAutorunButton_Click
        '
        'SettingsPanel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.SmartLauncherPanelControl)
        Me.Controls.Add(Me.SmartLauncherApplication)
        Me.Controls.Add(Me.BarDockControlLeft)
        Me.Controls.Add(Me.BarDockControlRight)
        Me.Controls.Add(Me.BarDockControlBottom)
        Me.Controls.Add(Me.BarDockControlTop)
        Me.Controls.Add(Me.BarDockControlLeft1)
        Me.Controls.Add(Me.BarDockControlRight1)
        Me.Controls.Add(Me.BarDockControlBottom1)
        Me.Controls.Add(Me.BarDockControlTop1)
        Me.Name = ""
        Me.Size = New System.Drawing.Size(863, 719)
        Me.Controls.SetChildIndex(Me.BarDockControlTop1, 0)
        Me.Controls.SetChildIndex(Me.BarDockControlBottom1, 0)
        Me.Controls.SetChildIndex(Me.BarDockControlRight1, 0)
        Me.Controls.SetChildIndex(Me.BarDockControlLeft1, 0)
        Me.Controls.SetChildIndex(Me.BarDockControlTop, 0)
        Me.Controls.SetChildIndex(Me.BarDockControlBottom, 0)
        Me.Controls.SetChildIndex(Me.BarDockControlRight, 0)
        Me.Controls.SetChildIndex(Me.BarDockControlLeft, 0)
        Me.Controls.SetChildIndex(Me.SmartLauncherApplication, 0)
        Me.Controls.SetChildIndex(Me.SmartLauncherPanelControl, 0)
        Me.Controls.SetChildIndex(Me.HeaderLabel, 0)
        CType(Me.BarManager, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SmartLauncherApplication, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarManagerDefaultBarAndDockingController.Controller, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StandaloneBarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SmartLauncherPanelControl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SmartLauncherPanelControl.ResumeLayout(False)
        CType(Me.RightPanelGroupControlAppSettings, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RightPanelGroupControlAppSettings.ResumeLayout(False)
        CType(Me.SmartLauncherPictureEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LocalPanelGroupControlIconsSettings, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LocalPanelGroupControlIconsSettings.ResumeLayout(False)
        CType(Me.LauncherOptimizeTweaksDeselectAllPictureEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SmartLauncherTaskbarGroupBox.ResumeLayout(False)
        Me.SmartCreatorGroupBoxGroup.ResumeLayout(False)
        Me.OptimizationGroupBox.ResumeLayout(False)
        Me.SecurityGroupBox.ResumeLayout(False)
        Me.WindowsReenableGroupBox.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
