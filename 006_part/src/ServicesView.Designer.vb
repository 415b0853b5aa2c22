Partial Class ServicesView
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.pnBack = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblDescription = New System.Windows.Forms.Label()
        Me.slvwMain = New System.Windows.Forms.ListView()
        Me.colservice = New System.Windows.Forms.ColumnHeader()
        Me.ColHeadStatus = New System.Windows.Forms.ColumnHeader()
        Me.ColHeadStartType = New System.Windows.Forms.ColumnHeader()
        Me.ColHeadUser = New System.Windows.Forms.ColumnHeader()
        Me.ColHeadAccount = New System.Windows.Forms.ColumnHeader()
        Me.ColHeadBin = New System.Windows.Forms.ColumnHeader()
        Me.ColHeadParameters = New System.Windows.Forms.ColumnHeader()
        Me.ColHeadCaption = New System.Windows.Forms.ColumnHeader()
        Me.ColHeadId = New System.Windows.Forms.ColumnHeader()
        Me.barManMain = New DevExpress.XtraBars.BarManager(Me.components)
        Me.barMainMenu = New DevExpress.XtraBars.Bar()
        Me.barbtnRefresh = New DevExpress.XtraBars.BarButtonItem()
        Me.barbtnFindInGoogle = New DevExpress.XtraBars.BarButtonItem()
        Me.barbtnOpenFolder = New DevExpress.XtraBars.BarButtonItem()
        Me.barbtnRun = New DevExpress.XtraBars.BarButtonItem()
        Me.barbutStop = New DevExpress.XtraBars.BarButtonItem()
        Me.menStartTypeAuto = New DevExpress.XtraBars.BarButtonItem()
        Me.menStartTypeManual = New DevExpress.XtraBars.BarButtonItem()
        Me.menStartTypeDisabled = New DevExpress.XtraBars.BarButtonItem()
        Me.barbtnDelete = New DevExpress.XtraBars.BarButtonItem()
        Me.barsubTweaks = New DevExpress.XtraBars.BarSubItem()
        Me.barbtnRefreshStates = New DevExpress.XtraBars.BarButtonItem()
        Me.barbtnRefreshSelected = New DevExpress.XtraBars.BarButtonItem()
        Me.barToolBar = New DevExpress.XtraBars.Bar()
        Me.menModeBasic = New DevExpress.XtraBars.BarButtonItem()
        Me.menModeAdvanced = New DevExpress.XtraBars.BarButtonItem()
        Me.barControllerMain = New DevExpress.XtraBars.BarAndDockingController(Me.components)
        Me.barDockTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockRight = New DevExpress.XtraBars.BarDockControl()
        Me.barsubAllOper = New DevExpress.XtraBars.BarSubItem()
        Me.barbtnAllStop = New DevExpress.XtraBars.BarButtonItem()
        Me.barbtnPause = New DevExpress.XtraBars.BarButtonItem()
        Me.menInfoAboutTool = New DevExpress.XtraBars.BarButtonItem()
        Me.barbtnProperties = New DevExpress.XtraBars.BarButtonItem()
        Me.barbtnProps = New DevExpress.XtraBars.BarButtonItem()
        Me.barsubToolbar = New DevExpress.XtraBars.BarSubItem()
        Me.timRefresh = New System.Windows.Forms.Timer(Me.components)
        Me.ilistMain = New System.Windows.Forms.ImageList(Me.components)
        Me.bworkStartType = New System.ComponentModel.BackgroundWorker()
        Me.barMainMenuBasic = New DevExpress.XtraBars.Bar()
        Me.barManMenu = New DevExpress.XtraBars.BarManager(Me.components)
        Me.barBar1 = New DevExpress.XtraBars.Bar()
        Me.barMainMenuAdvanced = New DevExpress.XtraBars.Bar()
        Me.barDockControl1 = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControl2 = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControl3 = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControl4 = New DevExpress.XtraBars.BarDockControl()
        Me.pnBack.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.barManMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.barControllerMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.barManMenu, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'fhistAdmin
        '
        Me.HeaderLabel.Location = New System.Drawing.Point(0, 0)
        Me.HeaderLabel.Size = New System.Drawing.Size(881, 18)
        '
        'pnBack
        '
        Me.pnBack.Controls.Add(Me.Panel1)
        Me.pnBack.Controls.Add(Me.slvwMain)
        Me.pnBack.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnBack.Location = New System.Drawing.Point(0, 98)
        Me.pnBack.Name = "pnBack"
        Me.pnBack.Size = New System.Drawing.Size(881, 344)
        Me.pnBack.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
        Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.Controls.Add(Me.lblDescription)
        Me.Panel1.Location = New System.Drawing.Point(3, 277)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(875, 65)
        Me.Panel1.TabIndex = 1
        '
        'lblDescription
        '
        Me.lblDescription.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
        Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblDescription.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDescription.ForeColor = System.Drawing.Color.Navy
        Me.lblDescription.Location = New System.Drawing.Point(0, 0)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(872, 64)
        Me.lblDescription.TabIndex = 9
        Me.lblDescription.Text = "."
        '
        'slvwMain
        '
        Me.slvwMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
        Or System.Windows.Forms.AnchorStyles.Left) _
        Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.slvwMain.AutoArrange = False
        Me.slvwMain.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.slvwMain.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colservice, Me.ColHeadStatus, Me.ColHeadStartType, Me.ColHeadUser, Me.ColHeadAccount, Me.ColHeadBin, Me.ColHeadParameters, Me.ColHeadCaption, Me.ColHeadId})
        Me.slvwMain.ForeColor = System.Drawing.Color.Black
        Me.slvwMain.FullRowSelect = True
        Me.slvwMain.GridLines = True
        Me.slvwMain.Location = New System.Drawing.Point(0, 0)
        Me.slvwMain.MultiSelect = False
        Me.slvwMain.Name = "slvwMain"
        Me.slvwMain.Size = New System.Drawing.Size(881, 274)
        Me.slvwMain.TabIndex = 0
        Me.slvwMain.UseCompatibleStateImageBehavior = False
        Me.slvwMain.View = System.Windows.Forms.View.Details
        AddHandler Me.slvwMain.ColumnClick, AddressOf Me.slvwMain_ColumnClick
        AddHandler Me.slvwMain.SelectedIndexChanged, AddressOf Me.slvwMain_SelectedIndexChanged
        AddHandler Me.slvwMain.DoubleClick, AddressOf Me.slvwMain_DoubleClick
        AddHandler Me.slvwMain.Resize, AddressOf Me.ResizeMyControlsServices
        '
        'colservice
        '
        Me.colservice.Text = "Service"
        Me.colservice.Width = 180
        '
        'ColHeadStatus
        '
        Me.ColHeadStatus.Text = "Status"
        '
        'ColHeadStartType
        '
        Me.ColHeadStartType.Text = "Start type"
        Me.ColHeadStartType.Width = 80
        '
        'ColHeadUser
        '
        Me.ColHeadUser.Text = "Path"
        Me.ColHeadUser.Width = 245
        '
        'ColHeadAccount
        '
        Me.ColHeadAccount.Text = "Parameters"
        Me.ColHeadAccount.Width = 100
        '
        'ColHeadBin
        '
        Me.ColHeadBin.Text = "Parameters"
        Me.ColHeadBin.Width = 0
        '
        'ColHeadParameters
        '
        Me.ColHeadParameters.Text = "DescriptionKEY"
        Me.ColHeadParameters.Width = 223
        '
        'ColHeadCaption
        '
        Me.ColHeadCaption.Text = "DescriptionKEY"
        Me.ColHeadCaption.Width = 100
        '
        'ColHeadId
        '
        Me.ColHeadId.Text = "Id"
        Me.ColHeadId.Width = 0
        '
        'barManMain
        '
        Me.barManMain.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.barMainMenu, Me.barToolBar})
        Me.barManMain.Controller = Me.barControllerMain
        Me.barManMain.DockControls.Add(Me.barDockTop)
        Me.barManMain.DockControls.Add(Me.barDockBottom)
        Me.barManMain.DockControls.Add(Me.barDockLeft)
        Me.barManMain.DockControls.Add(Me.barDockRight)
        Me.barManMain.Form = Me
        Me.barManMain.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.barsubAllOper, Me.barbtnRefresh, Me.barbtnAllStop, Me.barsubTweaks, Me.barbtnRefreshStates, Me.barbtnRefreshSelected, Me.barbtnFindInGoogle, Me.barbtnOpenFolder, Me.barbtnRun, Me.barbtnPause, Me.menStartTypeAuto, Me.menStartTypeManual, Me.menStartTypeDisabled, Me.barbtnDelete, Me.menInfoAboutTool, Me.menModeBasic, Me.menModeAdvanced, Me.barbutStop, Me.barbtnProperties, Me.barbtnProps, Me.barsubToolbar})
        Me.barManMain.MainMenu = Me.barToolBar
        Me.barManMain.MaxItemId = 25
        '
        'barMainMenu
        '
        Me.barMainMenu.BarName = "Tools"
        Me.barMainMenu.DockCol = 0
        Me.barMainMenu.DockRow = 1
        Me.barMainMenu.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.barMainMenu.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.barbtnRefresh, DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.barbtnFindInGoogle, DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.barbtnOpenFolder, DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.barbtnRun, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.barbutStop, DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.menStartTypeAuto, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.menStartTypeManual, DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.menStartTypeDisabled, DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.barbtnDelete, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.barsubTweaks, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu)})
        Me.barMainMenu.Text = "Tools"
        '
        'barbtnRefresh
        '
        Me.barbtnRefresh.Caption = "Refresh"
        Me.barbtnRefresh.Id = 1
        Me.barbtnRefresh.Name = "barbtnRefresh"
        AddHandler Me.barbtnRefresh.ItemClick, AddressOf Me.barbtnRefresh_ItemClick
        '
        'barbtnFindInGoogle
        '
        Me.barbtnFindInGoogle.Caption = "Find in Google"
        Me.barbtnFindInGoogle.Id = 6
        Me.barbtnFindInGoogle.Name = "barbtnFindInGoogle"
        AddHandler Me.barbtnFindInGoogle.ItemClick, AddressOf Me.barbtnFindInGoogle_ItemClick
        '
        'barbtnOpenFolder
        '
        Me.barbtnOpenFolder.Caption = "Browse"
        Me.barbtnOpenFolder.Id = 7
        Me.barbtnOpenFolder.Name = "barbtnOpenFolder"
        AddHandler Me.barbtnOpenFolder.ItemClick, AddressOf Me.barbtnOpenFolder_ItemClick
        '
        'barbtnRun
        '
        Me.barbtnRun.Caption = "Run"
        Me.barbtnRun.Id = 8
        Me.barbtnRun.Name = "barbtnRun"
        AddHandler Me.barbtnRun.ItemClick, AddressOf Me.barbtnRun_ItemClick
        '
        'barbutStop
        '
        Me.barbutStop.Caption = "Stop"
        Me.barbutStop.Id = 19
        Me.barbutStop.Name = "barbutStop"
        AddHandler Me.barbutStop.ItemClick, AddressOf Me.barbutStop_ItemClick
        '
        'menStartTypeAuto
        '
        Me.menStartTypeAuto.Caption = "Automatically"
        Me.menStartTypeAuto.Id = 11
        Me.menStartTypeAuto.Name = "menStartTypeAuto"
        AddHandler Me.menStartTypeAuto.ItemClick, AddressOf Me.menStartTypeAuto_ItemClick
        '
        'menStartTypeManual
        '
        Me.menStartTypeManual.Caption = "Manual"
        Me.menStartTypeManual.Id = 12
        Me.menStartTypeManual.Name = "menStartTypeManual"
        AddHandler Me.menStartTypeManual.ItemClick, AddressOf Me.menStartTypeManual_ItemClick
        '
        'menStartTypeDisabled
        '
        Me.menStartTypeDisabled.Caption = "Disabled"
        Me.menStartTypeDisabled.Id = 13
        Me.menStartTypeDisabled.Name = "menStartTypeDisabled"
        AddHandler Me.menStartTypeDisabled.ItemClick, AddressOf Me.menStartTypeDisabled_ItemClick
        '
        'barbtnDelete
        '
        Me.barbtnDelete.Caption = "Delete"
        Me.barbtnDelete.Id = 14
        Me.barbtnDelete.Name = "barbtnDelete"
        AddHandler Me.barbtnDelete.ItemClick, AddressOf Me.barbtnDelete_ItemClick
        '
        'barsubTweaks
        '
        Me.barsubTweaks.Caption = "Tweaks"
        Me.barsubTweaks.Id = 3
        Me.barsubTweaks.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.barbtnRefreshStates), New DevExpress.XtraBars.LinkPersistInfo(Me.barbtnRefreshSelected)})
        Me.barsubTweaks.Name = "barsubTweaks"
        '
        'barbtnRefreshStates
        '
        Me.barbtnRefreshStates.Caption = "Refresh all states"
        Me.barbtnRefreshStates.Id = 4
        Me.barbtnRefreshStates.Name = "barbtnRefreshStates"
        AddHandler Me.barbtnRefreshStates.ItemClick, AddressOf Me.barbtnRefreshStates_ItemClick
        '
        'barbtnRefreshSelected
        '
        Me.barbtnRefreshSelected.Caption = "Refresh selected"
        Me.barbtnRefreshSelected.Id = 5
        Me.barbtnRefreshSelected.Name = "barbtnRefreshSelected"
        AddHandler Me.barbtnRefreshSelected.ItemClick, AddressOf Me.barbtnRefreshSelected_ItemClick
        '
        'barToolBar
        '
        Me.barToolBar.BarName = "Tools"
        Me.barToolBar.DockCol = 0
        Me.barToolBar.DockRow = 0
        Me.barToolBar.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.barToolBar.FloatLocation = New System.Drawing.Point(-35, 176)
        Me.barToolBar.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.menModeBasic, True), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.None, False, Me.menModeAdvanced, True)})
        Me.barToolBar.OptionsBar.MultiLine = True
        Me.barToolBar.OptionsBar.UseWholeRow = True
        Me.barToolBar.Text = "Tools"
        Me.barToolBar.Visible = False
        '
        'menModeBasic
        '
        Me.menModeBasic.Caption = "Basic mode"
        Me.menModeBasic.Id = 17
        Me.menModeBasic.Name = "menModeBasic"
        Me.menModeBasic.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        AddHandler Me.menModeBasic.ItemClick, AddressOf Me.menModeBasic_ItemClick
        '
        'menModeAdvanced
        '
        Me.menModeAdvanced.Caption = "Advanced mode"
        Me.menModeAdvanced.Enabled = False
        Me.menModeAdvanced.Id = 18
        Me.menModeAdvanced.Name = "menModeAdvanced"
        Me.menModeAdvanced.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        AddHandler Me.menModeAdvanced.ItemClick, AddressOf Me.menModeAdvanced_ItemClick
        '
        'barControllerMain
        '
        Me.barControllerMain.LookAndFeel.SkinName = "Office 2010 Black"
        Me.barControllerMain.LookAndFeel.UseDefaultLookAndFeel = False
        Me.barControllerMain.PropertiesBar.AllowLinkLighting = False
        '
        'barDockTop
        '
        Me.barDockTop.CausesValidation = False
        Me.barDockTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockTop.Location = New System.Drawing.Point(0, 49)
        Me.barDockTop.Size = New System.Drawing.Size(881, 49)
        '
        'barDockBottom
        '
        Me.barDockBottom.CausesValidation = False
        Me.barDockBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockBottom.Location = New System.Drawing.Point(0, 442)
        Me.barDockBottom.Size = New System.Drawing.Size(881, 0)
        '
        'barDockLeft
        '
        Me.barDockLeft.CausesValidation = False
        Me.barDockLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockLeft.Location = New System.Drawing.Point(0, 98)
        Me.barDockLeft.Size = New System.Drawing.Size(0, 344)
        '
        'barDockRight
        '
        Me.barDockRight.CausesValidation = False
        Me.barDockRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockRight.Location = New System.Drawing.Point(881, 98)
        Me.barDockRight.Size = New System.Drawing.Size(0, 344)
        '
        'barsubAllOper
        '
        Me.barsubAllOper.Caption = "All operations"
        Me.barsubAllOper.Id = 0
        Me.barsubAllOper.Name = "barsubAllOper"
        '
        'barbtnAllStop
        '
        Me.barbtnAllStop.Caption = "Stop all services"
        Me.barbtnAllStop.Id = 2
        Me.barbtnAllStop.Name = "barbtnAllStop"
        '
        'barbtnPause
        '
        Me.barbtnPause.Caption = "Pause"
        Me.barbtnPause.Id = 9
        Me.barbtnPause.Name = "barbtnPause"
        AddHandler Me.barbtnPause.ItemClick, AddressOf Me.barbtnPause_ItemClick
        '
        'menInfoAboutTool
        '
        Me.menInfoAboutTool.Caption = "About"
        Me.menInfoAboutTool.Id = 15
        Me.menInfoAboutTool.Name = "menInfoAboutTool"
        AddHandler Me.menInfoAboutTool.ItemClick, AddressOf Me.menInfoAboutTool_ItemClick
        '
        'barbtnProperties
        '
        Me.barbtnProperties.Caption = "Properties"
        Me.barbtnProperties.Id = 22
        Me.barbtnProperties.Name = "barbtnProperties"
        '
        'barbtnProps
        '
        Me.barbtnProps.Caption = "Options"
        Me.barbtnProps.Id = 23
        Me.barbtnProps.Name = "barbtnProps"
        '
        'barsubToolbar
        '
        Me.barsubToolbar.Caption = "Tools"
        Me.barsubToolbar.Id = 24
        Me.barsubToolbar.Name = "barsubToolbar"
        '
        'timRefresh
        '
        AddHandler Me.timRefresh.Tick, AddressOf Me.timRefresh_Tick
        '
        'ilistMain
        '
        Me.ilistMain.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.ilistMain.ImageSize = New System.Drawing.Size(16, 16)
        Me.ilistMain.TransparentColor = System.Drawing.Color.Transparent
        '
        'bworkStartType
        '
        AddHandler Me.bworkStartType.DoWork, AddressOf Me.bworkStartType_DoWork
        AddHandler Me.bworkStartType.RunWorkerCompleted, AddressOf Me.bworkStartType_RunWorkerCompleted
        '
        'barMainMenuBasic
        '
        Me.barMainMenuBasic.BarName = "Tools"
        Me.barMainMenuBasic.DockCol = 0
        Me.barMainMenuBasic.DockRow = 0
        Me.barMainMenuBasic.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.barMainMenuBasic.FloatLocation = New System.Drawing.Point(-35, 176)
        Me.barMainMenuBasic.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.menModeBasic, True), New DevExpress.XtraBars.LinkPersistInfo(Me.menModeAdvanced, True)})
        Me.barMainMenuBasic.OptionsBar.MultiLine = True
        Me.barMainMenuBasic.OptionsBar.UseWholeRow = True
        Me.barMainMenuBasic.Text = "Basic"
        '
        'barManMenu
        '
        Me.barManMenu.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.barBar1, Me.barMainMenuAdvanced})
        Me.barManMenu.Controller = Me.barControllerMain
        Me.barManMenu.DockControls.Add(Me.barDockControl1)
        Me.barManMenu.DockControls.Add(Me.barDockControl2)
        Me.barManMenu.DockControls.Add(Me.barDockControl3)
        Me.barManMenu.DockControls.Add(Me.barDockControl4)
        Me.barManMenu.Form = Me
        Me.barManMenu.MainMenu = Me.barMainMenuAdvanced
        Me.barManMenu.MaxItemId = 0
        '
        'barBar1
        '
        Me.barBar1.BarName = "Tools"
        Me.barBar1.DockCol = 0
        Me.barBar1.DockRow = 1
        Me.barBar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.barBar1.Text = "Tools"
        Me.barBar1.Visible = False
        '
        'barMainMenuAdvanced
        '
        Me.barMainMenuAdvanced.BarName = "Tools"
        Me.barMainMenuAdvanced.DockCol = 0
        Me.barMainMenuAdvanced.DockRow = 0
        Me.barMainMenuAdvanced.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.barMainMenuAdvanced.OptionsBar.MultiLine = True
        Me.barMainMenuAdvanced.OptionsBar.UseWholeRow = True
        Me.barMainMenuAdvanced.Text = "Tools"
        '
        'barDockControl1
        '
        Me.barDockControl1.CausesValidation = False
        Me.barDockControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControl1.Location = New System.Drawing.Point(0, 0)
        Me.barDockControl1.Size = New System.Drawing.Size(881, 49)
        '
        'barDockControl2
        '
        Me.barDockControl2.CausesValidation = False
        Me.barDockControl2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControl2.Location = New System.Drawing.Point(0, 442)
        Me.barDockControl2.Size = New System.Drawing.Size(881, 0)
        '
        'barDockControl3
        '
        Me.barDockControl3.CausesValidation = False
        Me.barDockControl3.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControl3.Location = New System.Drawing.Point(0, 49)
        Me.barDockControl3.Size = New System.Drawing.Size(0, 393)
        '
        'barDockControl4
        '
        Me.barDockControl4.CausesValidation = False
        Me.barDockControl4.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControl4.Location = New System.Drawing.Point(881, 49)
        Me.barDockControl4.Size = New System.Drawing.Size(0, 393)
        '
        'ServicesView
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.pnBack)
        Me.Controls.Add(Me.barDockLeft)
        Me.Controls.Add(Me.barDockRight)
        Me.Controls.Add(Me.barDockBottom)
        Me.Controls.Add(Me.barDockTop)
        Me.Controls.Add(Me.barDockControl3)
        Me.Controls.Add(Me.barDockControl4)
        Me.Controls.Add(Me.barDockControl2)
        Me.Controls.Add(Me.barDockControl1)
        Me.Name = "ServicesView"
        Me.Size = New System.Drawing.Size(881, 442)
        Me.Controls.SetChildIndex(Me.barDockControl1, 0)
        Me.Controls.SetChildIndex(Me.barDockControl2, 0)
        Me.Controls.SetChildIndex(Me.barDockControl4, 0)
        Me.Controls.SetChildIndex(Me.barDockControl3, 0)
        Me.Controls.SetChildIndex(Me.barDockTop, 0)
        Me.Controls.SetChildIndex(Me.barDockBottom, 0)
        Me.Controls.SetChildIndex(Me.barDockRight, 0)
        Me.Controls.SetChildIndex(Me.barDockLeft, 0)
        Me.Controls.SetChildIndex(Me.pnBack, 0)
        Me.Controls.SetChildIndex(Me.HeaderLabel, 0)
        Me.pnBack.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        CType(Me.barManMain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.barControllerMain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.barManMenu, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    ' Главная панель, содержащая ListView и панель состояния
    Private pnBack As System.Windows.Forms.Panel
    Private Panel1 As System.Windows.Forms.Panel
    Private lblDescription As System.Windows.Forms.Label
    Private slvwMain As System.Windows.Forms.ListView
    Private colservice As System.Windows.Forms.ColumnHeader
    Private ColHeadStatus As System.Windows.Forms.ColumnHeader
    Private ColHeadStartType As System.Windows.Forms.ColumnHeader
    Private ColHeadUser As System.Windows.Forms.ColumnHeader
    Private ColHeadAccount As System.Windows.Forms.ColumnHeader
    Private ColHeadBin As System.Windows.Forms.ColumnHeader
    Private ColHeadParameters As System.Windows.Forms.ColumnHeader
    Private ColHeadCaption As System.Windows.Forms.ColumnHeader
    Private ColHeadId As System.Windows.Forms.ColumnHeader
    Private barManMain As DevExpress.XtraBars.BarManager
    ' основное меню
    Private barMainMenu As DevExpress.XtraBars.Bar
    Private barbtnRefresh As DevExpress.XtraBars.BarButtonItem
    Private barbtnFindInGoogle As DevExpress.XtraBars.BarButtonItem
    Private barbtnOpenFolder As DevExpress.XtraBars.BarButtonItem
    Private barbtnRun As DevExpress.XtraBars.BarButtonItem
    Private barbutStop As DevExpress.XtraBars.BarButtonItem
    Private menStartTypeAuto As DevExpress.XtraBars.BarButtonItem
    Private menStartTypeManual As DevExpress.XtraBars.BarButtonItem
    Private menStartTypeDisabled As DevExpress.XtraBars.BarButtonItem
    Private barbtnDelete As DevExpress.XtraBars.BarButtonItem
    Private barsubTweaks As DevExpress.XtraBars.BarSubItem
    Private barbtnRefreshStates As DevExpress.XtraBars.BarButtonItem
    Private barbtnRefreshSelected As DevExpress.XtraBars.BarButtonItem
    Private barToolBar As DevExpress.XtraBars.Bar
    Private menModeBasic As DevExpress.XtraBars.BarButtonItem
    Private menModeAdvanced As DevExpress.XtraBars.BarButtonItem
    Private barControllerMain As DevExpress.XtraBars.BarAndDockingController
    Private barDockTop As DevExpress.XtraBars.BarDockControl
    Private barDockBottom As DevExpress.XtraBars.BarDockControl
    Private barDockLeft As DevExpress.XtraBars.BarDockControl
    Private barDockRight As DevExpress.XtraBars.BarDockControl
    Private barsubAllOper As DevExpress.XtraBars.BarSubItem
    Private barbtnAllStop As DevExpress.XtraBars.BarButtonItem
    Private barbtnPause As DevExpress.XtraBars.BarButtonItem
    Private menInfoAboutTool As DevExpress.XtraBars.BarButtonItem
    Private barbtnProperties As DevExpress.XtraBars.BarButtonItem
    Private barbtnProps As DevExpress.XtraBars.BarButtonItem
    Private barsubToolbar As DevExpress.XtraBars.BarSubItem
    Private timRefresh As System.Windows.Forms.Timer
    Private ilistMain As System.Windows.Forms.ImageList
    Private bworkStartType As System.ComponentModel.BackgroundWorker
    Private barMainMenuBasic As DevExpress.XtraBars.Bar
    Private barManMenu As DevExpress.XtraBars.BarManager
    Private barBar1 As DevExpress.XtraBars.Bar
    Private barMainMenuAdvanced As DevExpress.XtraBars.Bar
    Private barDockControl1 As DevExpress.XtraBars.BarDockControl
    Private barDockControl2 As DevExpress.XtraBars.BarDockControl
    Private barDockControl3 As DevExpress.XtraBars.BarDockControl
    Private barDockControl4 As DevExpress.XtraBars.BarDockControl
End Class
