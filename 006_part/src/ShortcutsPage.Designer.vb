Partial Class ShortcutsPage
    Inherits BaseUserControl

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso Not components Is Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer
    Private barController As DevExpress.XtraBars.BarAndDockingController
    Private iconImages As System.Windows.Forms.ImageList
    Private updateTimer As System.Windows.Forms.Timer
    Private barManager As DevExpress.XtraBars.BarManager
    Private toolsBar As DevExpress.XtraBars.Bar
    Private mainMenuBar As DevExpress.XtraBars.Bar
    Private barDockControlTop As DevExpress.XtraBars.BarDockControl
    Private barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Private barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Private barDockControlRight As DevExpress.XtraBars.BarDockControl
    Private shortcutsList As System.Windows.Forms.ListView
    Private keyColumn As System.Windows.Forms.ColumnHeader
    Private valueColumn As System.Windows.Forms.ColumnHeader
    Private pathColumn As System.Windows.Forms.ColumnHeader
    Private sectionColumn As System.Windows.Forms.ColumnHeader
    Private commandColumn As System.Windows.Forms.ColumnHeader
    Private changeIconItem As DevExpress.XtraBars.BarButtonItem
    Private revertIconItem As DevExpress.XtraBars.BarButtonItem

    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ShortcutsPage))
        Me.barController = New DevExpress.XtraBars.BarAndDockingController(Me.components)
        Me.iconImages = New System.Windows.Forms.ImageList(Me.components)
        Me.updateTimer = New System.Windows.Forms.Timer(Me.components)
        Me.barManager = New DevExpress.XtraBars.BarManager(Me.components)
        Me.toolsBar = New DevExpress.XtraBars.Bar
        Me.changeIconItem = New DevExpress.XtraBars.BarButtonItem
        Me.revertIconItem = New DevExpress.XtraBars.BarButtonItem
        Me.mainMenuBar = New DevExpress.XtraBars.Bar
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl
        Me.shortcutsList = New System.Windows.Forms.ListView
        Me.keyColumn = New System.Windows.Forms.ColumnHeader
        Me.valueColumn = New System.Windows.Forms.ColumnHeader
        Me.pathColumn = New System.Windows.Forms.ColumnHeader
        Me.sectionColumn = New System.Windows.Forms.ColumnHeader
        Me.commandColumn = New System.Windows.Forms.ColumnHeader
        CType(Me.barController, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.barManager, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Head1
        '
        Me.HeaderLabel.Location = New System.Drawing.Point(0, 0)
        Me.HeaderLabel.Size = New System.Drawing.Size(650, 18)
        '
        'barController
        '
        Me.barController.LookAndFeel.SkinName = "Liquid Sky"
        Me.barController.LookAndFeel.UseDefaultLookAndFeel = False
        Me.barController.PropertiesBar.AllowLinkLighting = False
        '
        'iconImages
        '
        Me.iconImages.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.iconImages.ImageSize = New System.Drawing.Size(32, 32)
        Me.iconImages.TransparentColor = System.Drawing.Color.Transparent
        '
        'barManager
        '
        Me.barManager.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.toolsBar, Me.mainMenuBar})
        Me.barManager.Controller = Me.barController
        Me.barManager.DockControls.Add(Me.barDockControlTop)
        Me.barManager.DockControls.Add(Me.barDockControlBottom)
        Me.barManager.DockControls.Add(Me.barDockControlLeft)
        Me.barManager.DockControls.Add(Me.barDockControlRight)
        Me.barManager.Form = Me
        Me.barManager.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.changeIconItem, Me.revertIconItem})
        Me.barManager.MainMenu = Me.mainMenuBar
        Me.barManager.MaxItemId = 2
        '
        'toolsBar
        '
        Me.toolsBar.BarName = Localizator.SG.Tr("Check", 1081)
        Me.toolsBar.DockCol = 0
        Me.toolsBar.DockRow = 1
        Me.toolsBar.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.toolsBar.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.changeIconItem, DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.revertIconItem, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu)})
        Me.toolsBar.Text = Localizator.SG.Tr("Повреждения", 1081)
        '
        'changeIconItem
        '
        Me.changeIconItem.Caption = Localizator.SG.Tr("&Восстановить", 1565)
        Me.changeIconItem.Glyph = CType(resources.GetObject("t.Glyph"), System.Drawing.Image)
        Me.changeIconItem.Id = 0
        Me.changeIconItem.Name = "t"
        AddHandler Me.changeIconItem.ItemClick, AddressOf ChangeIconItem_ItemClick
        '
        'revertIconItem
        '
        Me.revertIconItem.Caption = Localizator.SG.Tr("&Починить сразу", 1608)
        Me.revertIconItem.Glyph = CType(resources.GetObject("u.Glyph"), System.Drawing.Image)
        Me.revertIconItem.Id = 1
        Me.revertIconItem.Name = "u"
        AddHandler Me.revertIconItem.ItemClick, AddressOf RevertIconItem_ItemClick
        '
        'mainMenuBar
        '
        Me.mainMenuBar.BarName = Localizator.SG.Tr("Menu", 1252)
        Me.mainMenuBar.DockCol = 0
        Me.mainMenuBar.DockRow = 0
        Me.mainMenuBar.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.mainMenuBar.OptionsBar.MultiLine = True
        Me.mainMenuBar.OptionsBar.UseWholeRow = True
        Me.mainMenuBar.Text = Localizator.SG.Tr("Проверить", 1252)
        '
        'shortcutsList
        '
        Me.shortcutsList.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.keyColumn, Me.valueColumn, Me.pathColumn, Me.sectionColumn, Me.commandColumn})
        Me.shortcutsList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.shortcutsList.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.shortcutsList.FullRowSelect = True
        Me.shortcutsList.GridLines = True
        Me.shortcutsList.HideSelection = False
        Me.shortcutsList.Location = New System.Drawing.Point(0, 67)
        Me.shortcutsList.MultiSelect = False
        Me.shortcutsList.Name = "n"
        Me.shortcutsList.Size = New System.Drawing.Size(650, 407)
        Me.shortcutsList.SmallImageList = Me.iconImages
        Me.shortcutsList.TabIndex = 4
        Me.shortcutsList.UseCompatibleStateImageBehavior = False
        Me.shortcutsList.View = System.Windows.Forms.View.Details
        AddHandler Me.shortcutsList.SelectedIndexChanged, AddressOf ShortcutsList_SelectedIndexChanged
        '
        'keyColumn
        '
        Me.keyColumn.Text = Localizator.SG.Tr("Ключ", 1610)
        Me.keyColumn.Width = 140
        '
        'valueColumn
        '
        Me.valueColumn.Text = Localizator.SG.Tr("Значение", 1611)
        Me.valueColumn.Width = 171
        '
        'pathColumn
        '
        Me.pathColumn.Text = Localizator.SG.Tr("Путь", 1612)
        Me.pathColumn.Width = 350
        '
        'sectionColumn
        '
        Me.sectionColumn.Text = Localizator.SG.Tr("Раздел", 1613)
        Me.sectionColumn.Width = 140
        '
        'commandColumn
        '
        Me.commandColumn.Text = Localizator.SG.Tr("Команда", 1614)
        Me.commandColumn.Width = 0
        '
        'ShortcutsPage
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.shortcutsList)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Name = "Check"
        Me.Size = New System.Drawing.Size(650, 474)
        Me.Controls.SetChildIndex(Me.barDockControlTop, 0)
        Me.Controls.SetChildIndex(Me.barDockControlBottom, 0)
        Me.Controls.SetChildIndex(Me.barDockControlRight, 0)
        Me.Controls.SetChildIndex(Me.barDockControlLeft, 0)
        Me.Controls.SetChildIndex(Me.shortcutsList, 0)
        Me.Controls.SetChildIndex(Me.HeaderLabel, 0)
        CType(Me.barController, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.barManager, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
