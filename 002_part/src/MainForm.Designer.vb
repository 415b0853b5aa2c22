Partial Class MainForm

#Region " Dispose "

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

#End Region


#Region " Windows Form Designer generated code "

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
        Me.RibbonControl1 = New DevExpress.XtraBars.Ribbon.RibbonControl()
        Me.RibbonApplicationMenu = New DevExpress.XtraBars.Ribbon.ApplicationMenu(Me.components)
        Me.ExitSubItem = New DevExpress.XtraBars.BarSubItem()
        Me.ExitButton = New DevExpress.XtraBars.BarButtonItem()
        Me.ExitRestartExplorerButton = New DevExpress.XtraBars.BarButtonItem()
        Me.ExitLogOffButton = New DevExpress.XtraBars.BarButtonItem()
        Me.ExitRestartButton = New DevExpress.XtraBars.BarButtonItem()
        Me.UndoButton = New DevExpress.XtraBars.BarButtonItem()
        Me.RestorePointButton = New DevExpress.XtraBars.BarButtonItem()
        Me.SettingsButton = New DevExpress.XtraBars.BarButtonItem()
        Me.OpenFolderButton = New DevExpress.XtraBars.BarButtonItem()
        Me.RibbonController = New DevExpress.XtraBars.BarAndDockingController(Me.components)
        Me.SmallImages = New DevExpress.Utils.ImageCollection(Me.components)
        Me.LinkContainerItem = New DevExpress.XtraBars.BarLinkContainerItem()
        Me.ActivateButton = New DevExpress.XtraBars.BarButtonItem()
        Me.LicenseStatusButton = New DevExpress.XtraBars.BarButtonItem()
        Me.LargeImages = New System.Windows.Forms.ImageList(Me.components)
        Me.RepositoryItemMemoEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit()
        Me.RibbonStatusBar1 = New DevExpress.XtraBars.Ribbon.RibbonStatusBar()
        Me.PopupMenu1 = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.BarButtonItem1 = New DevExpress.XtraBars.BarButtonItem()
        Me.RibbonPage1 = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.RibbonPageGroup1 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.BarButtonItem2 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonGroup1 = New DevExpress.XtraBars.BarButtonGroup()
        Me.RefreshTimer = New System.Windows.Forms.Timer(Me.components)
        Me.DockManager1 = New DevExpress.XtraBars.Docking.DockManager(Me.components)
        Me.AutoHideContainer1 = New DevExpress.XtraBars.Docking.AutoHideContainer()
        Me.LogDockPanel = New DevExpress.XtraBars.Docking.DockPanel()
        Me.LogDockPanelContainer = New DevExpress.XtraBars.Docking.ControlContainer()
        Me.LogControl1 = New LogControl()
        Me.DockController = New DevExpress.XtraBars.BarAndDockingController(Me.components)
        Me.PopupMenu2 = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.ContentPanel = New System.Windows.Forms.Panel()
        Me.ImageCollection2 = New DevExpress.Utils.ImageCollection(Me.components)
        CType(Me.RibbonControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RibbonApplicationMenu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RibbonController, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SmallImages, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemMemoEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DockManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.AutoHideContainer1.SuspendLayout()
        Me.LogDockPanel.SuspendLayout()
        Me.LogDockPanelContainer.SuspendLayout()
        CType(Me.DockController, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupMenu2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImageCollection2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RibbonControl1
        '
        Me.RibbonControl1.ApplicationButtonDropDownControl = Me.RibbonApplicationMenu
        Me.RibbonControl1.Categories.AddRange(New DevExpress.XtraBars.BarManagerCategory() {New DevExpress.XtraBars.BarManagerCategory(StringDecoder.Decode("", 1), If(StringDecoder.Decode("", 6) = "", System.Guid.Empty, New System.Guid(StringDecoder.Decode("", 6)))), New DevExpress.XtraBars.BarManagerCategory(StringDecoder.Decode("", 1), If(StringDecoder.Decode("", 7) = "", System.Guid.Empty, New System.Guid(StringDecoder.Decode("", 7))))})
        Me.RibbonControl1.Controller = Me.RibbonController
        Me.RibbonControl1.ExpandCollapseItem.Id = 0
        Me.RibbonControl1.ExpandCollapseItem.Name = ""
        Me.RibbonControl1.Images = Me.SmallImages
        Me.RibbonControl1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.RibbonControl1.ExpandCollapseItem, Me.UndoButton, Me.RestorePointButton, Me.SettingsButton, Me.ExitSubItem, Me.LinkContainerItem, Me.ExitButton, Me.ExitRestartExplorerButton, Me.ExitLogOffButton, Me.ExitRestartButton, Me.ActivateButton, Me.OpenFolderButton, Me.LicenseStatusButton})
        Me.RibbonControl1.LargeImages = Me.LargeImages
        Me.RibbonControl1.Location = New System.Drawing.Point(0, 0)
        Me.RibbonControl1.MaxItemId = 39
        Me.RibbonControl1.Name = StringDecoder.Decode("", 8)
        Me.RibbonControl1.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemMemoEdit1})
        Me.RibbonControl1.ShowPageHeadersMode = DevExpress.XtraBars.Ribbon.ShowPageHeadersMode.Hide
        Me.RibbonControl1.Size = New System.Drawing.Size(930, 52)
        Me.RibbonControl1.StatusBar = Me.RibbonStatusBar1
        Me.RibbonControl1.Toolbar.ItemLinks.Add(Me.ExitSubItem)
        Me.RibbonControl1.Toolbar.ItemLinks.Add(Me.UndoButton)
        Me.RibbonControl1.Toolbar.ItemLinks.Add(Me.SettingsButton)
        Me.RibbonControl1.Toolbar.ItemLinks.Add(Me.OpenFolderButton)
        '
        'RibbonApplicationMenu
        '
        Me.RibbonApplicationMenu.ItemLinks.Add(Me.ExitSubItem)
        Me.RibbonApplicationMenu.ItemLinks.Add(Me.UndoButton)
        Me.RibbonApplicationMenu.ItemLinks.Add(Me.ExitButton)
        Me.RibbonApplicationMenu.ItemLinks.Add(Me.RestorePointButton)
        Me.RibbonApplicationMenu.ItemLinks.Add(Me.SettingsButton)
        Me.RibbonApplicationMenu.ItemLinks.Add(Me.OpenFolderButton)
        Me.RibbonApplicationMenu.Name = StringDecoder.Decode("", 0)
        Me.RibbonApplicationMenu.Ribbon = Me.RibbonControl1
        Me.RibbonApplicationMenu.ShowRightPane = True
        '
        'ExitSubItem
        '
        Me.ExitSubItem.Caption = StringDecoder.Decode("", 3)
        Me.ExitSubItem.Id = 19
        Me.ExitSubItem.ImageIndex = 0
        Me.ExitSubItem.LargeImageIndex = 4
        Me.ExitSubItem.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.ExitButton), New DevExpress.XtraBars.LinkPersistInfo(Me.ExitRestartExplorerButton), New DevExpress.XtraBars.LinkPersistInfo(Me.ExitLogOffButton), New DevExpress.XtraBars.LinkPersistInfo(Me.ExitRestartButton)})
        Me.ExitSubItem.MenuDrawMode = DevExpress.XtraBars.MenuDrawMode.LargeImagesText
        Me.ExitSubItem.Name = StringDecoder.Decode("", 5)
        Me.ExitSubItem.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'ExitButton
        '
        Me.ExitButton.Caption = StringDecoder.Decode("", 2)
        Me.ExitButton.Id = 21
        Me.ExitButton.Name = StringDecoder.Decode("", 8)
        AddHandler Me.ExitButton.ItemClick, AddressOf Me.OnExitClick
        '
        'ExitRestartExplorerButton
        '
        Me.ExitRestartExplorerButton.Caption = StringDecoder.Decode("", 0)
        Me.ExitRestartExplorerButton.Id = 22
        Me.ExitRestartExplorerButton.Name = StringDecoder.Decode("", 7)
        AddHandler Me.ExitRestartExplorerButton.ItemClick, AddressOf Me.OnExitRestartExplorerClick
        '
        'ExitLogOffButton
        '
        Me.ExitLogOffButton.Caption = StringDecoder.Decode("", 6)
        Me.ExitLogOffButton.Id = 23
        Me.ExitLogOffButton.Name = StringDecoder.Decode("", 4)
        AddHandler Me.ExitLogOffButton.ItemClick, AddressOf Me.OnExitLogOffClick
        '
        'ExitRestartButton
        '
        Me.ExitRestartButton.Caption = StringDecoder.Decode("", 5)
        Me.ExitRestartButton.Id = 24
        Me.ExitRestartButton.LargeGlyph = CType(resources.GetObject(StringDecoder.Decode("", 4)), System.Drawing.Image)
        Me.ExitRestartButton.Name = StringDecoder.Decode("", 2)
        AddHandler Me.ExitRestartButton.ItemClick, AddressOf Me.OnExitRestartClick
        '
        'UndoButton
        '
        Me.UndoButton.Caption = StringDecoder.Decode("", 1)
        Me.UndoButton.Id = 16
        Me.UndoButton.ImageIndex = 1
        Me.UndoButton.LargeGlyph = CType(resources.GetObject(StringDecoder.Decode("", 5)), System.Drawing.Image)
        Me.UndoButton.Name = StringDecoder.Decode("", 8)
        AddHandler Me.UndoButton.ItemClick, AddressOf Me.OnUndoClick
        '
        'RestorePointButton
        '
        Me.RestorePointButton.Caption = StringDecoder.Decode("", 0)
        Me.RestorePointButton.Id = 17
        Me.RestorePointButton.Name = StringDecoder.Decode("", 1)
        AddHandler Me.RestorePointButton.ItemClick, AddressOf Me.OnRestorePointClick
        '
        'SettingsButton
        '
        Me.SettingsButton.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.SettingsButton.Caption = StringDecoder.Decode("", 2)
        Me.SettingsButton.Id = 18
        Me.SettingsButton.ImageIndex = 2
        Me.SettingsButton.LargeGlyph = CType(resources.GetObject(StringDecoder.Decode("", 2)), System.Drawing.Image)
        Me.SettingsButton.Name = StringDecoder.Decode("", 1)
        AddHandler Me.SettingsButton.ItemClick, AddressOf Me.OnSettingsClick
        '
        'OpenFolderButton
        '
        Me.OpenFolderButton.Caption = StringDecoder.Decode("", 0)
        Me.OpenFolderButton.Id = 37
        Me.OpenFolderButton.ImageIndex = 3
        Me.OpenFolderButton.Name = StringDecoder.Decode("", 3)
        AddHandler Me.OpenFolderButton.ItemClick, AddressOf Me.OnOpenFolderClick
        '
        'RibbonController
        '
        Me.RibbonController.AppearancesDocking.HidePanelButtonActive.BackColor = System.Drawing.Color.FromArgb(255, 255, 128)
        Me.RibbonController.AppearancesDocking.HidePanelButtonActive.Options.UseBackColor = True
        Me.RibbonController.AppearancesDocking.PanelCaptionActive.BackColor = System.Drawing.Color.FromArgb(255, 255, 128)
        Me.RibbonController.AppearancesDocking.PanelCaptionActive.Options.UseBackColor = True
        Me.RibbonController.LookAndFeel.SkinName = StringDecoder.Decode("", 1)
        Me.RibbonController.LookAndFeel.UseDefaultLookAndFeel = False
        Me.RibbonController.PropertiesBar.AllowLinkLighting = False
        '
        'SmallImages
        '
        Me.SmallImages.ImageStream = CType(resources.GetObject(StringDecoder.Decode("", 0)), DevExpress.Utils.ImageCollectionStreamer)
        ' The image strip is a resource this tree lacks: blank placeholders stand in for its five images
        If Me.SmallImages.Images.Count = 0 Then Me.SmallImages.Images.AddStrip(New System.Drawing.Bitmap(5 * Me.SmallImages.ImageSize.Width, Me.SmallImages.ImageSize.Height))
        Me.SmallImages.Images.SetKeyName(0, StringDecoder.Decode("", 6))
        Me.SmallImages.Images.SetKeyName(1, StringDecoder.Decode("", 1))
        Me.SmallImages.Images.SetKeyName(2, StringDecoder.Decode("", 2))
        Me.SmallImages.Images.SetKeyName(3, StringDecoder.Decode("", 0))
        Me.SmallImages.Images.SetKeyName(4, StringDecoder.Decode("", 0))
        '
        'LinkContainerItem
        '
        Me.LinkContainerItem.Caption = StringDecoder.Decode("", 1)
        Me.LinkContainerItem.Id = 20
        Me.LinkContainerItem.Name = StringDecoder.Decode("", 1)
        '
        'ActivateButton
        '
        Me.ActivateButton.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.ActivateButton.Caption = StringDecoder.Decode("", 6)
        Me.ActivateButton.Description = StringDecoder.Decode("", 3)
        Me.ActivateButton.Id = 25
        Me.ActivateButton.Name = StringDecoder.Decode("", 5)
        '
        'LicenseStatusButton
        '
        Me.LicenseStatusButton.Caption = StringDecoder.Decode("", 8)
        Me.LicenseStatusButton.Id = 38
        Me.LicenseStatusButton.Name = StringDecoder.Decode("", 7)
        AddHandler Me.LicenseStatusButton.ItemClick, AddressOf Me.OnLicenseStatusClick
        '
        'LargeImages
        '
        Me.LargeImages.ImageStream = CType(resources.GetObject(StringDecoder.Decode("", 4)), System.Windows.Forms.ImageListStreamer)
        ' The image strip is a resource this tree lacks: blank placeholders stand in for its nine images
        If Me.LargeImages.Images.Count = 0 Then Me.LargeImages.Images.AddStrip(New System.Drawing.Bitmap(9 * Me.LargeImages.ImageSize.Width, Me.LargeImages.ImageSize.Height))
        Me.LargeImages.TransparentColor = System.Drawing.Color.Transparent
        Me.LargeImages.Images.SetKeyName(0, StringDecoder.Decode("", 0))
        Me.LargeImages.Images.SetKeyName(1, StringDecoder.Decode("", 0))
        Me.LargeImages.Images.SetKeyName(2, StringDecoder.Decode("", 8))
        Me.LargeImages.Images.SetKeyName(3, StringDecoder.Decode("", 5))
        Me.LargeImages.Images.SetKeyName(4, StringDecoder.Decode("", 5))
        Me.LargeImages.Images.SetKeyName(5, StringDecoder.Decode("", 2))
        Me.LargeImages.Images.SetKeyName(6, StringDecoder.Decode("", 5))
        Me.LargeImages.Images.SetKeyName(7, StringDecoder.Decode("", 6))
        Me.LargeImages.Images.SetKeyName(8, StringDecoder.Decode("", 5))
        '
        'RepositoryItemMemoEdit1
        '
        Me.RepositoryItemMemoEdit1.Name = StringDecoder.Decode("", 5)
        '
        'RibbonStatusBar1
        '
        Me.RibbonStatusBar1.ForeColor = System.Drawing.Color.FromArgb(21, 66, 139)
        Me.RibbonStatusBar1.ItemLinks.Add(Me.ActivateButton)
        Me.RibbonStatusBar1.ItemLinks.Add(Me.SettingsButton)
        Me.RibbonStatusBar1.ItemLinks.Add(Me.LicenseStatusButton)
        Me.RibbonStatusBar1.Location = New System.Drawing.Point(0, 630)
        Me.RibbonStatusBar1.Name = StringDecoder.Decode("", 5)
        Me.RibbonStatusBar1.Ribbon = Me.RibbonControl1
        Me.RibbonStatusBar1.Size = New System.Drawing.Size(930, 32)
        '
        'PopupMenu1
        '
        Me.PopupMenu1.ItemLinks.Add(Me.ExitSubItem)
        Me.PopupMenu1.ItemLinks.Add(Me.UndoButton)
        Me.PopupMenu1.ItemLinks.Add(Me.RestorePointButton)
        Me.PopupMenu1.ItemLinks.Add(Me.SettingsButton)
        Me.PopupMenu1.Name = StringDecoder.Decode("", 3)
        Me.PopupMenu1.Ribbon = Me.RibbonControl1
        Me.PopupMenu1.ShowCaption = True
        '
        'BarButtonItem1
        '
        Me.BarButtonItem1.Caption = StringDecoder.Decode("", 5)
        Me.BarButtonItem1.Id = 2
        Me.BarButtonItem1.Name = StringDecoder.Decode("", 0)
        '
        'RibbonPage1
        '
        Me.RibbonPage1.Name = StringDecoder.Decode("", 4)
        Me.RibbonPage1.Text = StringDecoder.Decode("", 8)
        '
        'RibbonPageGroup1
        '
        Me.RibbonPageGroup1.Name = StringDecoder.Decode("", 6)
        Me.RibbonPageGroup1.ShowCaptionButton = False
        Me.RibbonPageGroup1.Text = StringDecoder.Decode("", 7)
        '
        'BarButtonItem2
        '
        Me.BarButtonItem2.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.BarButtonItem2.Caption = StringDecoder.Decode("", 5)
        Me.BarButtonItem2.Id = 1
        Me.BarButtonItem2.Name = StringDecoder.Decode("", 1)
        '
        'BarButtonGroup1
        '
        Me.BarButtonGroup1.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.BarButtonGroup1.Caption = StringDecoder.Decode("", 5)
        Me.BarButtonGroup1.Id = 29
        Me.BarButtonGroup1.Name = StringDecoder.Decode("", 5)
        '
        'RefreshTimer
        '
        Me.RefreshTimer.Interval = 500
        '
        'DockManager1
        '
        Me.DockManager1.AutoHideContainers.AddRange(New DevExpress.XtraBars.Docking.AutoHideContainer() {Me.AutoHideContainer1})
        Me.DockManager1.Controller = Me.DockController
        Me.DockManager1.Form = Me
        Me.DockManager1.TopZIndexControls.AddRange(New String() {StringDecoder.Decode("", 7), StringDecoder.Decode("", 7), StringDecoder.Decode("", 7), StringDecoder.Decode("", 5)})
        '
        'AutoHideContainer1
        '
        Me.AutoHideContainer1.BackColor = System.Drawing.Color.FromArgb(233, 237, 241)
        Me.AutoHideContainer1.Controls.Add(Me.LogDockPanel)
        Me.AutoHideContainer1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.AutoHideContainer1.ForeColor = System.Drawing.Color.FromArgb(21, 66, 139)
        Me.AutoHideContainer1.Location = New System.Drawing.Point(0, 607)
        Me.AutoHideContainer1.Name = StringDecoder.Decode("", 3)
        Me.AutoHideContainer1.Size = New System.Drawing.Size(930, 23)
        '
        'LogDockPanel
        '
        Me.LogDockPanel.Controls.Add(Me.LogDockPanelContainer)
        Me.LogDockPanel.Dock = DevExpress.XtraBars.Docking.DockingStyle.Bottom
        Me.LogDockPanel.FloatSize = New System.Drawing.Size(600, 168)
        Me.LogDockPanel.FloatVertical = True
        Me.LogDockPanel.ForeColor = System.Drawing.Color.White
        Me.LogDockPanel.ID = If(StringDecoder.Decode("", 3) = "", System.Guid.Empty, New System.Guid(StringDecoder.Decode("", 3)))
        Me.LogDockPanel.Location = New System.Drawing.Point(0, 0)
        Me.LogDockPanel.Name = StringDecoder.Decode("", 6)
        Me.LogDockPanel.Options.AllowDockFill = False
        Me.LogDockPanel.Options.AllowDockLeft = False
        Me.LogDockPanel.Options.AllowDockRight = False
        Me.LogDockPanel.Options.AllowDockTop = False
        Me.LogDockPanel.Options.AllowFloating = False
        Me.LogDockPanel.Options.FloatOnDblClick = False
        Me.LogDockPanel.Options.ShowCloseButton = False
        Me.LogDockPanel.OriginalSize = New System.Drawing.Size(200, 200)
        Me.LogDockPanel.SavedDock = DevExpress.XtraBars.Docking.DockingStyle.Bottom
        Me.LogDockPanel.SavedIndex = 0
        Me.LogDockPanel.Size = New System.Drawing.Size(930, 200)
        Me.LogDockPanel.Text = StringDecoder.Decode("", 8)
        Me.LogDockPanel.Visibility = DevExpress.XtraBars.Docking.DockVisibility.AutoHide
        AddHandler Me.LogDockPanel.MouseMove, AddressOf Me.OnPanelMouseMove
        '
        'LogDockPanelContainer
        '
        Me.LogDockPanelContainer.Controls.Add(Me.LogControl1)
        Me.LogDockPanelContainer.Location = New System.Drawing.Point(4, 23)
        Me.LogDockPanelContainer.Name = StringDecoder.Decode("", 4)
        Me.LogDockPanelContainer.Size = New System.Drawing.Size(922, 173)
        Me.LogDockPanelContainer.TabIndex = 0
        '
        'LogControl1
        '
        Me.LogControl1.AutoScroll = True
        Me.LogControl1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LogControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LogControl1.Location = New System.Drawing.Point(0, 0)
        Me.LogControl1.Name = StringDecoder.Decode("", 6)
        Me.LogControl1.Size = New System.Drawing.Size(922, 173)
        Me.LogControl1.TabIndex = 0
        AddHandler Me.LogControl1.MouseMove, AddressOf Me.OnPanelMouseMove
        '
        'DockController
        '
        Me.DockController.AppearancesDocking.ActiveTab.ForeColor = System.Drawing.Color.Navy
        Me.DockController.AppearancesDocking.ActiveTab.Options.UseForeColor = True
        Me.DockController.AppearancesDocking.PanelCaptionActive.ForeColor = System.Drawing.Color.Navy
        Me.DockController.AppearancesDocking.PanelCaptionActive.Options.UseForeColor = True
        Me.DockController.LookAndFeel.SkinName = StringDecoder.Decode("", 1)
        Me.DockController.LookAndFeel.UseDefaultLookAndFeel = False
        Me.DockController.PropertiesBar.AllowLinkLighting = False
        '
        'PopupMenu2
        '
        Me.PopupMenu2.Name = StringDecoder.Decode("", 5)
        Me.PopupMenu2.Ribbon = Me.RibbonControl1
        '
        'ContentPanel
        '
        Me.ContentPanel.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.ContentPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ContentPanel.ForeColor = System.Drawing.Color.Red
        Me.ContentPanel.Location = New System.Drawing.Point(0, 52)
        Me.ContentPanel.Name = StringDecoder.Decode("", 0)
        Me.ContentPanel.Size = New System.Drawing.Size(930, 555)
        Me.ContentPanel.TabIndex = 1
        '
        'ImageCollection2
        '
        Me.ImageCollection2.ImageStream = CType(resources.GetObject(StringDecoder.Decode("", 1)), DevExpress.Utils.ImageCollectionStreamer)
        '
        'MainForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(930, 662)
        Me.Controls.Add(Me.ContentPanel)
        Me.Controls.Add(Me.AutoHideContainer1)
        Me.Controls.Add(Me.RibbonStatusBar1)
        Me.Controls.Add(Me.RibbonControl1)
        Me.Icon = CType(resources.GetObject(StringDecoder.Decode("", 2)), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(100, 100)
        Me.Name = StringDecoder.Decode("", 4)
        Me.Ribbon = Me.RibbonControl1
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.StatusBar = Me.RibbonStatusBar1
        Me.Text = StringDecoder.Decode("", 4)
        AddHandler Me.HelpButtonClicked, AddressOf Me.OnHelpButtonClicked
        AddHandler Me.FormClosing, AddressOf Me.OnFormClosing
        CType(Me.RibbonControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RibbonApplicationMenu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RibbonController, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SmallImages, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemMemoEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DockManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.AutoHideContainer1.ResumeLayout(False)
        Me.LogDockPanel.ResumeLayout(False)
        Me.LogDockPanelContainer.ResumeLayout(False)
        CType(Me.DockController, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupMenu2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImageCollection2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region


#Region "Designer elements"

    Private RibbonControl1 As DevExpress.XtraBars.Ribbon.RibbonControl
    Private RibbonController As DevExpress.XtraBars.BarAndDockingController
    Private RibbonStatusBar1 As DevExpress.XtraBars.Ribbon.RibbonStatusBar
    Private BarButtonItem1 As DevExpress.XtraBars.BarButtonItem
    Private RibbonPage1 As DevExpress.XtraBars.Ribbon.RibbonPage
    Private RibbonPageGroup1 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Private BarButtonItem2 As DevExpress.XtraBars.BarButtonItem
    Private PopupMenu1 As DevExpress.XtraBars.PopupMenu
    Private UndoButton As DevExpress.XtraBars.BarButtonItem
    Private RestorePointButton As DevExpress.XtraBars.BarButtonItem
    Private SettingsButton As DevExpress.XtraBars.BarButtonItem
    Private ExitSubItem As DevExpress.XtraBars.BarSubItem
    Private LinkContainerItem As DevExpress.XtraBars.BarLinkContainerItem
    Private ExitButton As DevExpress.XtraBars.BarButtonItem
    Private ExitRestartExplorerButton As DevExpress.XtraBars.BarButtonItem
    Private ExitLogOffButton As DevExpress.XtraBars.BarButtonItem
    Private ExitRestartButton As DevExpress.XtraBars.BarButtonItem
    Private RibbonApplicationMenu As DevExpress.XtraBars.Ribbon.ApplicationMenu
    Private LargeImages As System.Windows.Forms.ImageList
    Private ActivateButton As DevExpress.XtraBars.BarButtonItem
    Private BarButtonGroup1 As DevExpress.XtraBars.BarButtonGroup
    Private RepositoryItemMemoEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit
    Private RefreshTimer As System.Windows.Forms.Timer
    Private DockManager1 As DevExpress.XtraBars.Docking.DockManager
    Private LogDockPanel As DevExpress.XtraBars.Docking.DockPanel
    Private LogDockPanelContainer As DevExpress.XtraBars.Docking.ControlContainer
    Private LogControl1 As LogControl
    Private DockController As DevExpress.XtraBars.BarAndDockingController
    Private AutoHideContainer1 As DevExpress.XtraBars.Docking.AutoHideContainer
    Private OpenFolderButton As DevExpress.XtraBars.BarButtonItem
    Private PopupMenu2 As DevExpress.XtraBars.PopupMenu
    Private ContentPanel As System.Windows.Forms.Panel
    Private SmallImages As DevExpress.Utils.ImageCollection
    Private ImageCollection2 As DevExpress.Utils.ImageCollection
    Private LicenseStatusButton As DevExpress.XtraBars.BarButtonItem
#End Region

End Class
