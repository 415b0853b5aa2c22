Partial Class OptionsForm
    Inherits BaseUserControl

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    ''' <summary> 
    ''' Required method for Designer support - do not modify 
    ''' the contents of this method with the code editor. 
    ''' </summary> 
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.m_pnlBrowserContent = New System.Windows.Forms.Panel
        Me.CheckedList = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader
        Me.SecondaryList = New System.Windows.Forms.ListView
        Me.ColumnHeader6 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader7 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader8 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader9 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader10 = New System.Windows.Forms.ColumnHeader
        Me.m_barManager = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar1 = New DevExpress.XtraBars.Bar
        Me.m_btnIconsTC = New DevExpress.XtraBars.BarButtonItem
        Me.m_btnIconsTD = New DevExpress.XtraBars.BarButtonItem
        Me.Bar2 = New DevExpress.XtraBars.Bar
        Me.barAndDockingController1 = New DevExpress.XtraBars.BarAndDockingController(Me.components)
        Me.barDockControl1 = New DevExpress.XtraBars.BarDockControl
        Me.barDockControl2 = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl
        Me.m_lblCurrentName = New DevExpress.XtraBars.BarStaticItem
        Me.ImageTag = New System.Windows.Forms.ImageList(Me.components)
        Me.m_pnlBrowserContent.SuspendLayout()
        CType(Me.m_barManager, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.barAndDockingController1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'HeaderLabel
        '
        Me.HeaderLabel.Location = New System.Drawing.Point(0, 0)
        Me.HeaderLabel.Size = New System.Drawing.Size(951, 18)
        '
        'm_pnlBrowserContent
        '
        Me.m_pnlBrowserContent.Controls.Add(Me.CheckedList)
        Me.m_pnlBrowserContent.Controls.Add(Me.SecondaryList)
        Me.m_pnlBrowserContent.Dock = System.Windows.Forms.DockStyle.Fill
        Me.m_pnlBrowserContent.Location = New System.Drawing.Point(0, 49)
        Me.m_pnlBrowserContent.Name = "m_pnlBrowserContent"
        Me.m_pnlBrowserContent.Size = New System.Drawing.Size(951, 410)
        Me.m_pnlBrowserContent.TabIndex = 0
        '
        'CheckedList
        '
        Me.CheckedList.CheckBoxes = True
        Me.CheckedList.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5})
        Me.CheckedList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CheckedList.FullRowSelect = True
        Me.CheckedList.GridLines = True
        Me.CheckedList.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.CheckedList.Location = New System.Drawing.Point(0, 0)
        Me.CheckedList.Name = "m_lvAllSystem"
        Me.CheckedList.Size = New System.Drawing.Size(951, 410)
        Me.CheckedList.TabIndex = 47
        Me.CheckedList.UseCompatibleStateImageBehavior = False
        Me.CheckedList.View = System.Windows.Forms.View.Details
        AddHandler Me.CheckedList.ItemCheck, AddressOf Me.CheckedList_ItemCheck
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "All system"
        Me.ColumnHeader1.Width = 458
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Last run"
        Me.ColumnHeader2.Width = 107
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Run"
        Me.ColumnHeader3.Width = 69
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Clean result"
        Me.ColumnHeader4.Width = 136
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Width = 0
        '
        'SecondaryList
        '
        Me.SecondaryList.CheckBoxes = True
        Me.SecondaryList.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader6, Me.ColumnHeader7, Me.ColumnHeader8, Me.ColumnHeader9, Me.ColumnHeader10})
        Me.SecondaryList.Enabled = False
        Me.SecondaryList.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.SecondaryList.FullRowSelect = True
        Me.SecondaryList.GridLines = True
        Me.SecondaryList.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.SecondaryList.Location = New System.Drawing.Point(3, 23)
        Me.SecondaryList.Name = "m_lvBrowser"
        Me.SecondaryList.Size = New System.Drawing.Size(483, 155)
        Me.SecondaryList.TabIndex = 48
        Me.SecondaryList.UseCompatibleStateImageBehavior = False
        Me.SecondaryList.View = System.Windows.Forms.View.Details
        Me.SecondaryList.Visible = False
        AddHandler Me.SecondaryList.ItemCheck, AddressOf Me.SecondaryList_ItemCheck
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "Name"
        Me.ColumnHeader6.Width = 423
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "Last run"
        Me.ColumnHeader7.Width = 80
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "Run"
        Me.ColumnHeader8.Width = 57
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "Clean result"
        Me.ColumnHeader9.Width = 111
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Width = 0
        '
        'm_barManager
        '
        Me.m_barManager.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar1, Me.Bar2})
        Me.m_barManager.Controller = Me.barAndDockingController1
        Me.m_barManager.DockControls.Add(Me.barDockControl1)
        Me.m_barManager.DockControls.Add(Me.barDockControl2)
        Me.m_barManager.DockControls.Add(Me.barDockControlLeft)
        Me.m_barManager.DockControls.Add(Me.barDockControlRight)
        Me.m_barManager.Form = Me
        Me.m_barManager.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.m_btnIconsTC, Me.m_btnIconsTD, Me.m_lblCurrentName})
        Me.m_barManager.MainMenu = Me.Bar2
        Me.m_barManager.MaxItemId = 4
        '
        'Bar1
        '
        Me.Bar1.BarName = "Tools"
        Me.Bar1.DockCol = 0
        Me.Bar1.DockRow = 1
        Me.Bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.m_btnIconsTC, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.m_btnIconsTD, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph)})
        Me.Bar1.Text = "Tools"
        '
        'm_btnIconsTC
        '
        Me.m_btnIconsTC.Caption = "&Check All"
        Me.m_btnIconsTC.Id = 0
        Me.m_btnIconsTC.Name = "m_btnIconsTC"
        AddHandler Me.m_btnIconsTC.ItemClick, AddressOf Me.m_btnIconsTC_Click
        '
        'm_btnIconsTD
        '
        Me.m_btnIconsTD.Caption = "&Check None"
        Me.m_btnIconsTD.Id = 2
        Me.m_btnIconsTD.Name = "m_btnIconsTD"
        AddHandler Me.m_btnIconsTD.ItemClick, AddressOf Me.m_btnIconsTD_Click
        '
        'Bar2
        '
        Me.Bar2.BarName = "Main Menu"
        Me.Bar2.DockCol = 0
        Me.Bar2.DockRow = 0
        Me.Bar2.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar2.OptionsBar.MultiLine = True
        Me.Bar2.OptionsBar.UseWholeRow = True
        Me.Bar2.Text = "Main menu"
        '
        'barAndDockingController1
        '
        Me.barAndDockingController1.LookAndFeel.UseDefaultLookAndFeel = True
        Me.barAndDockingController1.PropertiesBar.AllowLinkLighting = False
        '
        'barDockControl1
        '
        Me.barDockControl1.CausesValidation = False
        Me.barDockControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControl1.Location = New System.Drawing.Point(0, 0)
        Me.barDockControl1.Size = New System.Drawing.Size(951, 49)
        '
        'barDockControl2
        '
        Me.barDockControl2.CausesValidation = False
        Me.barDockControl2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControl2.Location = New System.Drawing.Point(0, 459)
        Me.barDockControl2.Size = New System.Drawing.Size(951, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 49)
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 410)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(951, 49)
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 410)
        '
        'm_lblCurrentName
        '
        Me.m_lblCurrentName.Id = 3
        Me.m_lblCurrentName.Name = "m_lblCurrentName"
        Me.m_lblCurrentName.TextAlignment = System.Drawing.StringAlignment.Near
        '
        'ImageTag
        '
        Me.ImageTag.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.ImageTag.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageTag.TransparentColor = System.Drawing.Color.Black
        '
        'OptionsForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.m_pnlBrowserContent)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControl2)
        Me.Controls.Add(Me.barDockControl1)
        Me.Name = "OptionsForm"
        Me.Size = New System.Drawing.Size(951, 459)
        Me.Controls.SetChildIndex(Me.barDockControl1, 0)
        Me.Controls.SetChildIndex(Me.barDockControl2, 0)
        Me.Controls.SetChildIndex(Me.barDockControlRight, 0)
        Me.Controls.SetChildIndex(Me.barDockControlLeft, 0)
        Me.Controls.SetChildIndex(Me.m_pnlBrowserContent, 0)
        Me.Controls.SetChildIndex(Me.HeaderLabel, 0)
        Me.m_pnlBrowserContent.ResumeLayout(False)
        CType(Me.m_barManager, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.barAndDockingController1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Private m_pnlBrowserContent As System.Windows.Forms.Panel
    Public CheckedList As System.Windows.Forms.ListView
    Private ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Private ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Private ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Private ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Private ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Public SecondaryList As System.Windows.Forms.ListView
    Private ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Private ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Private ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Private ColumnHeader9 As System.Windows.Forms.ColumnHeader
    Private ColumnHeader10 As System.Windows.Forms.ColumnHeader
    Private m_barManager As DevExpress.XtraBars.BarManager
    Private Bar1 As DevExpress.XtraBars.Bar
    Private Bar2 As DevExpress.XtraBars.Bar
    Private barDockControl1 As DevExpress.XtraBars.BarDockControl
    Private barDockControl2 As DevExpress.XtraBars.BarDockControl
    Private barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Private barDockControlRight As DevExpress.XtraBars.BarDockControl
    Private barAndDockingController1 As DevExpress.XtraBars.BarAndDockingController
    Private m_btnIconsTC As DevExpress.XtraBars.BarButtonItem
    Private m_btnIconsTD As DevExpress.XtraBars.BarButtonItem
    Private m_lblCurrentName As DevExpress.XtraBars.BarStaticItem
    Private ImageTag As System.Windows.Forms.ImageList
End Class
