Partial Class ReportDetailView
    ''' <summary> 
    ''' Required designer variable.
    ''' </summary>
    Private components As System.ComponentModel.IContainer = Nothing

    ''' <summary> 
    ''' Clean up any resources being used.
    ''' </summary>
    ''' <param name="disposing">true if managed resources should be disposed; otherwise, false.</param>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If (disposing AndAlso (components IsNot Nothing)) Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private Sub InitializeComponent()
        Me.txtHDDModel = New DevExpress.XtraEditors.TextEdit()
        Me.cNameLabel = New DevExpress.XtraEditors.LabelControl()
        Me.txtHddSerialNumberLabel = New DevExpress.XtraEditors.LabelControl()
        Me.firmwareLabel = New DevExpress.XtraEditors.LabelControl()
        Me.totalVolumesLabel = New DevExpress.XtraEditors.LabelControl()
        Me.readsNotFoundLabel = New DevExpress.XtraEditors.LabelControl()
        Me.writesNotFoundLabel = New DevExpress.XtraEditors.LabelControl()
        Me.readsWritesLabel = New DevExpress.XtraEditors.LabelControl()
        Me.writesPerSecondLabel = New DevExpress.XtraEditors.LabelControl()
        Me.rLabel2 = New DevExpress.XtraEditors.LabelControl()
        Me.rLabel1 = New DevExpress.XtraEditors.LabelControl()
        Me.hL1 = New DevExpress.XtraEditors.LabelControl()
        Me.hL2 = New DevExpress.XtraEditors.LabelControl()
        Me.smartAttributesLabel = New DevExpress.XtraEditors.LabelControl()
        Me.txtHddSerialNumber = New DevExpress.XtraEditors.TextEdit()
        Me.txtFirmware = New DevExpress.XtraEditors.TextEdit()
        Me.txtTotalVolumes = New DevExpress.XtraEditors.TextEdit()
        Me.txtReadsStatistics = New DevExpress.XtraEditors.TextEdit()
        Me.txtWritesStatistics = New DevExpress.XtraEditors.TextEdit()
        Me.txtReadsToWritesPercent = New DevExpress.XtraEditors.TextEdit()
        Me.txtMaxTemperature = New DevExpress.XtraEditors.TextEdit()
        Me.txtWritesPerSecond = New DevExpress.XtraEditors.TextEdit()
        Me.txtPowerCycleCount = New DevExpress.XtraEditors.TextEdit()
        Me.txtThermalCondition = New DevExpress.XtraEditors.TextEdit()
        Me.txtPoweredOnCount = New DevExpress.XtraEditors.TextEdit()
        Me.txtSmartAttributes = New DevExpress.XtraEditors.TextEdit()
        Me.groupHrdInfo = New DevExpress.XtraEditors.GroupControl()
        Me.pictureHDDS = New System.Windows.Forms.PictureBox()
        Me.txtStatisticsCount = New DevExpress.XtraEditors.TextEdit()
        Me.txtSmartAttributeCount = New DevExpress.XtraEditors.TextEdit()
        Me.labTotalVolume = New DevExpress.XtraEditors.LabelControl()
        Me.labVolumeInfo = New DevExpress.XtraEditors.LabelControl()
        Me.txtPartitionId = New DevExpress.XtraEditors.TextEdit()
        Me.txtTrackSize = New DevExpress.XtraEditors.TextEdit()
        Me.hL3 = New DevExpress.XtraEditors.LabelControl()
        Me.rLabel3 = New DevExpress.XtraEditors.LabelControl()
        Me.driveHealthGroupBox = New DevExpress.XtraEditors.GroupControl()
        Me.labelBatteryLife = New DevExpress.XtraEditors.LabelControl()
        Me.labelBatteryCurrent = New DevExpress.XtraEditors.LabelControl()
        Me.HL4 = New DevExpress.XtraEditors.LabelControl()
        Me.HL5 = New DevExpress.XtraEditors.LabelControl()
        Me.HL6 = New DevExpress.XtraEditors.LabelControl()
        Me.HL7 = New DevExpress.XtraEditors.LabelControl()
        Me.txtAttrWorst6 = New DevExpress.XtraEditors.TextEdit()
        Me.txtAttrWorst5 = New DevExpress.XtraEditors.TextEdit()
        Me.txtAttrName6 = New DevExpress.XtraEditors.TextEdit()
        Me.txtAttrName5 = New DevExpress.XtraEditors.TextEdit()
        Me.txtAttrWorst4 = New DevExpress.XtraEditors.TextEdit()
        Me.txtAttrWorst3 = New DevExpress.XtraEditors.TextEdit()
        Me.txtAttrWorst2 = New DevExpress.XtraEditors.TextEdit()
        Me.txtAttrWorst1 = New DevExpress.XtraEditors.TextEdit()
        Me.txtAttrName4 = New DevExpress.XtraEditors.TextEdit()
        Me.txtAttrName3 = New DevExpress.XtraEditors.TextEdit()
        Me.txtAttrName2 = New DevExpress.XtraEditors.TextEdit()
        Me.labProcesInfo = New DevExpress.XtraEditors.LabelControl()
        Me.labHDDStatus = New DevExpress.XtraEditors.LabelControl()
        Me.txtAttrName1 = New DevExpress.XtraEditors.TextEdit()
        Me.extGroupRAMInfo = New DevExpress.XtraEditors.GroupControl()
        Me.labSmartAttrName = New DevExpress.XtraEditors.LabelControl()
        Me.txtVolumePercent4 = New DevExpress.XtraEditors.TextEdit()
        Me.txtVolumePercent3 = New DevExpress.XtraEditors.TextEdit()
        Me.txtVolumePercent2 = New DevExpress.XtraEditors.TextEdit()
        Me.txtVolumePercent1 = New DevExpress.XtraEditors.TextEdit()
        Me.labSmartAttrFlags = New DevExpress.XtraEditors.LabelControl()
        Me.labSmartAttrWorst = New DevExpress.XtraEditors.LabelControl()
        Me.txtVolumeTotal4 = New DevExpress.XtraEditors.TextEdit()
        Me.txtVolumeFree4 = New DevExpress.XtraEditors.TextEdit()
        Me.labVolume4 = New DevExpress.XtraEditors.LabelControl()
        Me.txtVolumeFs4 = New DevExpress.XtraEditors.TextEdit()
        Me.txtVolumeTotal3 = New DevExpress.XtraEditors.TextEdit()
        Me.txtVolumeFree3 = New DevExpress.XtraEditors.TextEdit()
        Me.labVolume3 = New DevExpress.XtraEditors.LabelControl()
        Me.txtVolumeFs3 = New DevExpress.XtraEditors.TextEdit()
        Me.txtVolumeTotal2 = New DevExpress.XtraEditors.TextEdit()
        Me.txtVolumeFree2 = New DevExpress.XtraEditors.TextEdit()
        Me.labVolume2 = New DevExpress.XtraEditors.LabelControl()
        Me.txtVolumeFs2 = New DevExpress.XtraEditors.TextEdit()
        Me.txtVolumeTotal1 = New DevExpress.XtraEditors.TextEdit()
        Me.txtVolumeFree1 = New DevExpress.XtraEditors.TextEdit()
        Me.labVolume1 = New DevExpress.XtraEditors.LabelControl()
        Me.txtVolumeFs1 = New DevExpress.XtraEditors.TextEdit()
        Me.pInfo = New ChartControl()
        CType(Me.txtHDDModel.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtHddSerialNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFirmware.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotalVolumes.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtReadsStatistics.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtWritesStatistics.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtReadsToWritesPercent.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMaxTemperature.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtWritesPerSecond.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPowerCycleCount.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtThermalCondition.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPoweredOnCount.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSmartAttributes.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.groupHrdInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.groupHrdInfo.SuspendLayout()
        CType(Me.pictureHDDS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtStatisticsCount.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSmartAttributeCount.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPartitionId.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTrackSize.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.driveHealthGroupBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.driveHealthGroupBox.SuspendLayout()
        CType(Me.txtAttrWorst6.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAttrWorst5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAttrName6.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAttrName5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAttrWorst4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAttrWorst3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAttrWorst2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAttrWorst1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAttrName4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAttrName3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAttrName2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAttrName1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.extGroupRAMInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.extGroupRAMInfo.SuspendLayout()
        CType(Me.txtVolumePercent4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtVolumePercent3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtVolumePercent2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtVolumePercent1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtVolumeTotal4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtVolumeFree4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtVolumeFs4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtVolumeTotal3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtVolumeFree3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtVolumeFs3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtVolumeTotal2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtVolumeFree2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtVolumeFs2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtVolumeTotal1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtVolumeFree1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtVolumeFs1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gcMain
        '
        Me.HeaderLabel.Location = New System.Drawing.Point(0, 0)
        Me.HeaderLabel.Size = New System.Drawing.Size(914, 18)
        Me.HeaderLabel.Text = StringTable.Get("", 3)
        '
        'txtHDDModel
        '
        Me.txtHDDModel.Location = New System.Drawing.Point(80, 29)
        Me.txtHDDModel.Name = StringTable.Get("", 6)
        Me.txtHDDModel.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txtHDDModel.Properties.Appearance.Options.UseBackColor = True
        Me.txtHDDModel.Properties.Appearance.Options.UseTextOptions = True
        Me.txtHDDModel.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtHDDModel.Properties.ReadOnly = True
        Me.txtHDDModel.Size = New System.Drawing.Size(304, 20)
        Me.txtHDDModel.TabIndex = 6
        '
        'cNameLabel
        '
        Me.cNameLabel.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.cNameLabel.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.cNameLabel.Location = New System.Drawing.Point(3, 32)
        Me.cNameLabel.Name = StringTable.Get("", 8)
        Me.cNameLabel.Size = New System.Drawing.Size(74, 13)
        Me.cNameLabel.TabIndex = 7
        Me.cNameLabel.Text = StringTable.Get("", 1)
        '
        'txtHddSerialNumberLabel
        '
        Me.txtHddSerialNumberLabel.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtHddSerialNumberLabel.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.txtHddSerialNumberLabel.Location = New System.Drawing.Point(3, 58)
        Me.txtHddSerialNumberLabel.Name = StringTable.Get("", 3)
        Me.txtHddSerialNumberLabel.Size = New System.Drawing.Size(74, 13)
        Me.txtHddSerialNumberLabel.TabIndex = 8
        Me.txtHddSerialNumberLabel.Text = StringTable.Get("", 8)
        '
        'firmwareLabel
        '
        Me.firmwareLabel.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.firmwareLabel.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.firmwareLabel.Location = New System.Drawing.Point(3, 84)
        Me.firmwareLabel.Name = StringTable.Get("", 8)
        Me.firmwareLabel.Size = New System.Drawing.Size(74, 13)
        Me.firmwareLabel.TabIndex = 9
        Me.firmwareLabel.Text = StringTable.Get("", 1)
        '
        'totalVolumesLabel
        '
        Me.totalVolumesLabel.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.totalVolumesLabel.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.totalVolumesLabel.Location = New System.Drawing.Point(3, 110)
        Me.totalVolumesLabel.Name = StringTable.Get("", 2)
        Me.totalVolumesLabel.Size = New System.Drawing.Size(74, 13)
        Me.totalVolumesLabel.TabIndex = 10
        Me.totalVolumesLabel.Text = StringTable.Get("", 2)
        '
        'readsNotFoundLabel
        '
        Me.readsNotFoundLabel.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.readsNotFoundLabel.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.readsNotFoundLabel.Location = New System.Drawing.Point(240, 110)
        Me.readsNotFoundLabel.Name = StringTable.Get("", 7)
        Me.readsNotFoundLabel.Size = New System.Drawing.Size(86, 13)
        Me.readsNotFoundLabel.TabIndex = 11
        Me.readsNotFoundLabel.Text = StringTable.Get("", 3)
        '
        'writesNotFoundLabel
        '
        Me.writesNotFoundLabel.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.writesNotFoundLabel.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.writesNotFoundLabel.Location = New System.Drawing.Point(3, 136)
        Me.writesNotFoundLabel.Name = StringTable.Get("", 3)
        Me.writesNotFoundLabel.Size = New System.Drawing.Size(74, 17)
        Me.writesNotFoundLabel.TabIndex = 12
        Me.writesNotFoundLabel.Text = StringTable.Get("", 1)
        '
        'readsWritesLabel
        '
        Me.readsWritesLabel.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.readsWritesLabel.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.readsWritesLabel.Location = New System.Drawing.Point(3, 162)
        Me.readsWritesLabel.Name = StringTable.Get("", 4)
        Me.readsWritesLabel.Size = New System.Drawing.Size(74, 13)
        Me.readsWritesLabel.TabIndex = 13
        Me.readsWritesLabel.Text = StringTable.Get("", 7)
        '
        'writesPerSecondLabel
        '
        Me.writesPerSecondLabel.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.writesPerSecondLabel.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.writesPerSecondLabel.Location = New System.Drawing.Point(3, 188)
        Me.writesPerSecondLabel.Name = StringTable.Get("", 2)
        Me.writesPerSecondLabel.Size = New System.Drawing.Size(74, 13)
        Me.writesPerSecondLabel.TabIndex = 14
        Me.writesPerSecondLabel.Text = StringTable.Get("", 8)
        '
        'rLabel2
        '
        Me.rLabel2.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.rLabel2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.rLabel2.Location = New System.Drawing.Point(3, 214)
        Me.rLabel2.Name = StringTable.Get("", 8)
        Me.rLabel2.Size = New System.Drawing.Size(74, 13)
        Me.rLabel2.TabIndex = 15
        Me.rLabel2.Text = StringTable.Get("", 2)
        '
        'rLabel1
        '
        Me.rLabel1.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.rLabel1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.rLabel1.Location = New System.Drawing.Point(240, 162)
        Me.rLabel1.Name = StringTable.Get("", 6)
        Me.rLabel1.Size = New System.Drawing.Size(86, 13)
        Me.rLabel1.TabIndex = 16
        Me.rLabel1.Text = StringTable.Get("", 7)
        '
        'hL1
        '
        Me.hL1.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.hL1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.hL1.Location = New System.Drawing.Point(240, 188)
        Me.hL1.Name = StringTable.Get("", 7)
        Me.hL1.Size = New System.Drawing.Size(86, 13)
        Me.hL1.TabIndex = 17
        Me.hL1.Text = StringTable.Get("", 7)
        '
        'hL2
        '
        Me.hL2.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.hL2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.hL2.Location = New System.Drawing.Point(240, 214)
        Me.hL2.Name = StringTable.Get("", 8)
        Me.hL2.Size = New System.Drawing.Size(86, 13)
        Me.hL2.TabIndex = 18
        Me.hL2.Text = StringTable.Get("", 4)
        '
        'smartAttributesLabel
        '
        Me.smartAttributesLabel.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.smartAttributesLabel.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.smartAttributesLabel.Location = New System.Drawing.Point(3, 240)
        Me.smartAttributesLabel.Name = StringTable.Get("", 8)
        Me.smartAttributesLabel.Size = New System.Drawing.Size(74, 13)
        Me.smartAttributesLabel.TabIndex = 19
        Me.smartAttributesLabel.Text = StringTable.Get("", 8)
        '
        'txtHddSerialNumber
        '
        Me.txtHddSerialNumber.Location = New System.Drawing.Point(80, 55)
        Me.txtHddSerialNumber.Name = StringTable.Get("", 2)
        Me.txtHddSerialNumber.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txtHddSerialNumber.Properties.Appearance.Options.UseBackColor = True
        Me.txtHddSerialNumber.Properties.Appearance.Options.UseTextOptions = True
        Me.txtHddSerialNumber.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtHddSerialNumber.Properties.ReadOnly = True
        Me.txtHddSerialNumber.Size = New System.Drawing.Size(160, 20)
        Me.txtHddSerialNumber.TabIndex = 20
        '
        'txtFirmware
        '
        Me.txtFirmware.Location = New System.Drawing.Point(80, 81)
        Me.txtFirmware.Name = StringTable.Get("", 8)
        Me.txtFirmware.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txtFirmware.Properties.Appearance.Options.UseBackColor = True
        Me.txtFirmware.Properties.Appearance.Options.UseTextOptions = True
        Me.txtFirmware.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtFirmware.Properties.ReadOnly = True
        Me.txtFirmware.Size = New System.Drawing.Size(304, 20)
        Me.txtFirmware.TabIndex = 21
        '
        'txtTotalVolumes
        '
        Me.txtTotalVolumes.Location = New System.Drawing.Point(80, 107)
        Me.txtTotalVolumes.Name = StringTable.Get("", 4)
        Me.txtTotalVolumes.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txtTotalVolumes.Properties.Appearance.Options.UseBackColor = True
        Me.txtTotalVolumes.Properties.Appearance.Options.UseTextOptions = True
        Me.txtTotalVolumes.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtTotalVolumes.Properties.ReadOnly = True
        Me.txtTotalVolumes.Size = New System.Drawing.Size(160, 20)
        Me.txtTotalVolumes.TabIndex = 22
        '
        'txtReadsStatistics
        '
        Me.txtReadsStatistics.Location = New System.Drawing.Point(328, 107)
        Me.txtReadsStatistics.Name = StringTable.Get("", 8)
        Me.txtReadsStatistics.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txtReadsStatistics.Properties.Appearance.Options.UseBackColor = True
        Me.txtReadsStatistics.Properties.Appearance.Options.UseTextOptions = True
        Me.txtReadsStatistics.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtReadsStatistics.Properties.ReadOnly = True
        Me.txtReadsStatistics.Size = New System.Drawing.Size(160, 20)
        Me.txtReadsStatistics.TabIndex = 23
        '
        'txtWritesStatistics
        '
        Me.txtWritesStatistics.Location = New System.Drawing.Point(80, 133)
        Me.txtWritesStatistics.Name = StringTable.Get("", 7)
        Me.txtWritesStatistics.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txtWritesStatistics.Properties.Appearance.Options.UseBackColor = True
        Me.txtWritesStatistics.Properties.Appearance.Options.UseTextOptions = True
        Me.txtWritesStatistics.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtWritesStatistics.Properties.ReadOnly = True
        Me.txtWritesStatistics.Size = New System.Drawing.Size(408, 20)
        Me.txtWritesStatistics.TabIndex = 24
        '
        'txtReadsToWritesPercent
        '
        Me.txtReadsToWritesPercent.Location = New System.Drawing.Point(80, 159)
        Me.txtReadsToWritesPercent.Name = StringTable.Get("", 5)
        Me.txtReadsToWritesPercent.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txtReadsToWritesPercent.Properties.Appearance.Options.UseBackColor = True
        Me.txtReadsToWritesPercent.Properties.Appearance.Options.UseTextOptions = True
        Me.txtReadsToWritesPercent.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtReadsToWritesPercent.Properties.ReadOnly = True
        Me.txtReadsToWritesPercent.Size = New System.Drawing.Size(160, 20)
        Me.txtReadsToWritesPercent.TabIndex = 25
        '
        'txtMaxTemperature
        '
        Me.txtMaxTemperature.Location = New System.Drawing.Point(327, 159)
        Me.txtMaxTemperature.Name = StringTable.Get("", 2)
        Me.txtMaxTemperature.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txtMaxTemperature.Properties.Appearance.Options.UseBackColor = True
        Me.txtMaxTemperature.Properties.Appearance.Options.UseTextOptions = True
        Me.txtMaxTemperature.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtMaxTemperature.Properties.ReadOnly = True
        Me.txtMaxTemperature.Size = New System.Drawing.Size(160, 20)
        Me.txtMaxTemperature.TabIndex = 26
        '
        'txtWritesPerSecond
        '
        Me.txtWritesPerSecond.Location = New System.Drawing.Point(80, 185)
        Me.txtWritesPerSecond.Name = StringTable.Get("", 1)
        Me.txtWritesPerSecond.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txtWritesPerSecond.Properties.Appearance.Options.UseBackColor = True
        Me.txtWritesPerSecond.Properties.Appearance.Options.UseTextOptions = True
        Me.txtWritesPerSecond.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtWritesPerSecond.Properties.ReadOnly = True
        Me.txtWritesPerSecond.Size = New System.Drawing.Size(160, 20)
        Me.txtWritesPerSecond.TabIndex = 27
        '
        'txtPowerCycleCount
        '
        Me.txtPowerCycleCount.Location = New System.Drawing.Point(327, 185)
        Me.txtPowerCycleCount.Name = StringTable.Get("", 1)
        Me.txtPowerCycleCount.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txtPowerCycleCount.Properties.Appearance.Options.UseBackColor = True
        Me.txtPowerCycleCount.Properties.Appearance.Options.UseTextOptions = True
        Me.txtPowerCycleCount.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtPowerCycleCount.Properties.ReadOnly = True
        Me.txtPowerCycleCount.Size = New System.Drawing.Size(161, 20)
        Me.txtPowerCycleCount.TabIndex = 28
        '
        'txtThermalCondition
        '
        Me.txtThermalCondition.Location = New System.Drawing.Point(80, 211)
        Me.txtThermalCondition.Name = StringTable.Get("", 6)
        Me.txtThermalCondition.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txtThermalCondition.Properties.Appearance.Options.UseBackColor = True
        Me.txtThermalCondition.Properties.Appearance.Options.UseTextOptions = True
        Me.txtThermalCondition.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtThermalCondition.Properties.ReadOnly = True
        Me.txtThermalCondition.Size = New System.Drawing.Size(160, 20)
        Me.txtThermalCondition.TabIndex = 29
        '
        'txtPoweredOnCount
        '
        Me.txtPoweredOnCount.Location = New System.Drawing.Point(327, 211)
        Me.txtPoweredOnCount.Name = StringTable.Get("", 3)
        Me.txtPoweredOnCount.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txtPoweredOnCount.Properties.Appearance.Options.UseBackColor = True
        Me.txtPoweredOnCount.Properties.Appearance.Options.UseTextOptions = True
        Me.txtPoweredOnCount.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtPoweredOnCount.Properties.ReadOnly = True
        Me.txtPoweredOnCount.Size = New System.Drawing.Size(160, 20)
        Me.txtPoweredOnCount.TabIndex = 30
        '
        'txtSmartAttributes
        '
        Me.txtSmartAttributes.Location = New System.Drawing.Point(80, 237)
        Me.txtSmartAttributes.Name = StringTable.Get("", 3)
        Me.txtSmartAttributes.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txtSmartAttributes.Properties.Appearance.Options.UseBackColor = True
        Me.txtSmartAttributes.Properties.Appearance.Options.UseTextOptions = True
        Me.txtSmartAttributes.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtSmartAttributes.Properties.ReadOnly = True
        Me.txtSmartAttributes.Size = New System.Drawing.Size(408, 20)
        Me.txtSmartAttributes.TabIndex = 31
        '
        'groupHrdInfo
        '
        Me.groupHrdInfo.Controls.Add(Me.pictureHDDS)
        Me.groupHrdInfo.Controls.Add(Me.txtStatisticsCount)
        Me.groupHrdInfo.Controls.Add(Me.txtSmartAttributeCount)
        Me.groupHrdInfo.Controls.Add(Me.labTotalVolume)
        Me.groupHrdInfo.Controls.Add(Me.labVolumeInfo)
        Me.groupHrdInfo.Controls.Add(Me.txtHDDModel)
        Me.groupHrdInfo.Controls.Add(Me.txtSmartAttributes)
        Me.groupHrdInfo.Controls.Add(Me.cNameLabel)
        Me.groupHrdInfo.Controls.Add(Me.txtPoweredOnCount)
        Me.groupHrdInfo.Controls.Add(Me.txtHddSerialNumberLabel)
        Me.groupHrdInfo.Controls.Add(Me.txtThermalCondition)
        Me.groupHrdInfo.Controls.Add(Me.firmwareLabel)
        Me.groupHrdInfo.Controls.Add(Me.txtPowerCycleCount)
        Me.groupHrdInfo.Controls.Add(Me.totalVolumesLabel)
        Me.groupHrdInfo.Controls.Add(Me.txtWritesPerSecond)
        Me.groupHrdInfo.Controls.Add(Me.readsNotFoundLabel)
        Me.groupHrdInfo.Controls.Add(Me.txtMaxTemperature)
        Me.groupHrdInfo.Controls.Add(Me.txtPartitionId)
        Me.groupHrdInfo.Controls.Add(Me.writesNotFoundLabel)
        Me.groupHrdInfo.Controls.Add(Me.txtReadsToWritesPercent)
        Me.groupHrdInfo.Controls.Add(Me.readsWritesLabel)
        Me.groupHrdInfo.Controls.Add(Me.txtWritesStatistics)
        Me.groupHrdInfo.Controls.Add(Me.txtTrackSize)
        Me.groupHrdInfo.Controls.Add(Me.writesPerSecondLabel)
        Me.groupHrdInfo.Controls.Add(Me.txtReadsStatistics)
        Me.groupHrdInfo.Controls.Add(Me.rLabel2)
        Me.groupHrdInfo.Controls.Add(Me.txtTotalVolumes)
        Me.groupHrdInfo.Controls.Add(Me.rLabel1)
        Me.groupHrdInfo.Controls.Add(Me.txtFirmware)
        Me.groupHrdInfo.Controls.Add(Me.hL1)
        Me.groupHrdInfo.Controls.Add(Me.hL3)
        Me.groupHrdInfo.Controls.Add(Me.txtHddSerialNumber)
        Me.groupHrdInfo.Controls.Add(Me.rLabel3)
        Me.groupHrdInfo.Controls.Add(Me.hL2)
        Me.groupHrdInfo.Controls.Add(Me.smartAttributesLabel)
        Me.groupHrdInfo.Location = New System.Drawing.Point(3, 21)
        Me.groupHrdInfo.Name = StringTable.Get("", 6)
        Me.groupHrdInfo.Size = New System.Drawing.Size(494, 316)
        Me.groupHrdInfo.TabIndex = 32
        Me.groupHrdInfo.Text = StringTable.Get("", 4)
        '
        'pictureHDDS
        '
        Me.pictureHDDS.BackColor = System.Drawing.Color.Transparent
        Me.pictureHDDS.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.pictureHDDS.Location = New System.Drawing.Point(388, 22)
        Me.pictureHDDS.Name = StringTable.Get("", 2)
        Me.pictureHDDS.Size = New System.Drawing.Size(100, 85)
        Me.pictureHDDS.TabIndex = 36
        Me.pictureHDDS.TabStop = False
        '
        'txtStatisticsCount
        '
        Me.txtStatisticsCount.Location = New System.Drawing.Point(327, 263)
        Me.txtStatisticsCount.Name = StringTable.Get("", 7)
        Me.txtStatisticsCount.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txtStatisticsCount.Properties.Appearance.Options.UseBackColor = True
        Me.txtStatisticsCount.Properties.Appearance.Options.UseTextOptions = True
        Me.txtStatisticsCount.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtStatisticsCount.Properties.ReadOnly = True
        Me.txtStatisticsCount.Size = New System.Drawing.Size(160, 20)
        Me.txtStatisticsCount.TabIndex = 35
        '
        'txtSmartAttributeCount
        '
        Me.txtSmartAttributeCount.Location = New System.Drawing.Point(80, 263)
        Me.txtSmartAttributeCount.Name = StringTable.Get("", 5)
        Me.txtSmartAttributeCount.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txtSmartAttributeCount.Properties.Appearance.Options.UseBackColor = True
        Me.txtSmartAttributeCount.Properties.Appearance.Options.UseTextOptions = True
        Me.txtSmartAttributeCount.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtSmartAttributeCount.Properties.ReadOnly = True
        Me.txtSmartAttributeCount.Size = New System.Drawing.Size(160, 20)
        Me.txtSmartAttributeCount.TabIndex = 34
        '
        'labTotalVolume
        '
        Me.labTotalVolume.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.labTotalVolume.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.labTotalVolume.Location = New System.Drawing.Point(3, 266)
        Me.labTotalVolume.Name = StringTable.Get("", 1)
        Me.labTotalVolume.Size = New System.Drawing.Size(74, 13)
        Me.labTotalVolume.TabIndex = 32
        Me.labTotalVolume.Text = StringTable.Get("", 8)
        '
        'labVolumeInfo
        '
        Me.labVolumeInfo.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.labVolumeInfo.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.labVolumeInfo.Location = New System.Drawing.Point(240, 266)
        Me.labVolumeInfo.Name = StringTable.Get("", 6)
        Me.labVolumeInfo.Size = New System.Drawing.Size(86, 13)
        Me.labVolumeInfo.TabIndex = 33
        Me.labVolumeInfo.Text = StringTable.Get("", 2)
        '
        'txtPartitionId
        '
        Me.txtPartitionId.EditValue = ""
        Me.txtPartitionId.Location = New System.Drawing.Point(327, 289)
        Me.txtPartitionId.Name = StringTable.Get("", 6)
        Me.txtPartitionId.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txtPartitionId.Properties.Appearance.Options.UseBackColor = True
        Me.txtPartitionId.Properties.Appearance.Options.UseTextOptions = True
        Me.txtPartitionId.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtPartitionId.Properties.ReadOnly = True
        Me.txtPartitionId.Size = New System.Drawing.Size(160, 20)
        Me.txtPartitionId.TabIndex = 50
        '
        'txtTrackSize
        '
        Me.txtTrackSize.EditValue = ""
        Me.txtTrackSize.Location = New System.Drawing.Point(80, 289)
        Me.txtTrackSize.Name = StringTable.Get("", 6)
        Me.txtTrackSize.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txtTrackSize.Properties.Appearance.Options.UseBackColor = True
        Me.txtTrackSize.Properties.Appearance.Options.UseTextOptions = True
        Me.txtTrackSize.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtTrackSize.Properties.ReadOnly = True
        Me.txtTrackSize.Size = New System.Drawing.Size(160, 20)
        Me.txtTrackSize.TabIndex = 46
        '
        'hL3
        '
        Me.hL3.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.hL3.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.hL3.Location = New System.Drawing.Point(240, 292)
        Me.hL3.Name = StringTable.Get("", 4)
        Me.hL3.Size = New System.Drawing.Size(86, 13)
        Me.hL3.TabIndex = 38
        Me.hL3.Text = StringTable.Get("", 1)
        '
        'rLabel3
        '
        Me.rLabel3.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.rLabel3.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.rLabel3.Location = New System.Drawing.Point(3, 292)
        Me.rLabel3.Name = StringTable.Get("", 1)
        Me.rLabel3.Size = New System.Drawing.Size(74, 13)
        Me.rLabel3.TabIndex = 36
        Me.rLabel3.Text = StringTable.Get("", 6)
        '
        'driveHealthGroupBox
        '
        Me.driveHealthGroupBox.Controls.Add(Me.labelBatteryLife)
        Me.driveHealthGroupBox.Controls.Add(Me.labelBatteryCurrent)
        Me.driveHealthGroupBox.Controls.Add(Me.HL4)
        Me.driveHealthGroupBox.Controls.Add(Me.HL5)
        Me.driveHealthGroupBox.Controls.Add(Me.HL6)
        Me.driveHealthGroupBox.Controls.Add(Me.HL7)
        Me.driveHealthGroupBox.Controls.Add(Me.txtAttrWorst6)
        Me.driveHealthGroupBox.Controls.Add(Me.txtAttrWorst5)
        Me.driveHealthGroupBox.Controls.Add(Me.txtAttrName6)
        Me.driveHealthGroupBox.Controls.Add(Me.txtAttrName5)
        Me.driveHealthGroupBox.Controls.Add(Me.txtAttrWorst4)
        Me.driveHealthGroupBox.Controls.Add(Me.txtAttrWorst3)
        Me.driveHealthGroupBox.Controls.Add(Me.txtAttrWorst2)
        Me.driveHealthGroupBox.Controls.Add(Me.txtAttrWorst1)
        Me.driveHealthGroupBox.Controls.Add(Me.txtAttrName4)
        Me.driveHealthGroupBox.Controls.Add(Me.txtAttrName3)
        Me.driveHealthGroupBox.Controls.Add(Me.txtAttrName2)
        Me.driveHealthGroupBox.Controls.Add(Me.labProcesInfo)
        Me.driveHealthGroupBox.Controls.Add(Me.labHDDStatus)
        Me.driveHealthGroupBox.Controls.Add(Me.txtAttrName1)
        Me.driveHealthGroupBox.Location = New System.Drawing.Point(3, 343)
        Me.driveHealthGroupBox.Name = StringTable.Get("", 4)
        Me.driveHealthGroupBox.Size = New System.Drawing.Size(494, 97)
        Me.driveHealthGroupBox.TabIndex = 33
        Me.driveHealthGroupBox.Text = StringTable.Get("", 7)
        '
        'labelBatteryLife
        '
        Me.labelBatteryLife.Enabled = False
        Me.labelBatteryLife.Location = New System.Drawing.Point(439, 24)
        Me.labelBatteryLife.Name = StringTable.Get("", 1)
        Me.labelBatteryLife.Size = New System.Drawing.Size(32, 13)
        Me.labelBatteryLife.TabIndex = 67
        Me.labelBatteryLife.Text = StringTable.Get("", 1)
        '
        'labelBatteryCurrent
        '
        Me.labelBatteryCurrent.Enabled = False
        Me.labelBatteryCurrent.Location = New System.Drawing.Point(367, 24)
        Me.labelBatteryCurrent.Name = StringTable.Get("", 7)
        Me.labelBatteryCurrent.Size = New System.Drawing.Size(32, 13)
        Me.labelBatteryCurrent.TabIndex = 66
        Me.labelBatteryCurrent.Text = StringTable.Get("", 0)
        '
        'HL4
        '
        Me.HL4.Enabled = False
        Me.HL4.Location = New System.Drawing.Point(295, 24)
        Me.HL4.Name = StringTable.Get("", 8)
        Me.HL4.Size = New System.Drawing.Size(32, 13)
        Me.HL4.TabIndex = 65
        Me.HL4.Text = StringTable.Get("", 7)
        '
        'HL5
        '
        Me.HL5.Enabled = False
        Me.HL5.Location = New System.Drawing.Point(223, 24)
        Me.HL5.Name = StringTable.Get("", 3)
        Me.HL5.Size = New System.Drawing.Size(32, 13)
        Me.HL5.TabIndex = 64
        Me.HL5.Text = StringTable.Get("", 7)
        '
        'HL6
        '
        Me.HL6.Enabled = False
        Me.HL6.Location = New System.Drawing.Point(152, 24)
        Me.HL6.Name = StringTable.Get("", 8)
        Me.HL6.Size = New System.Drawing.Size(32, 13)
        Me.HL6.TabIndex = 63
        Me.HL6.Text = StringTable.Get("", 4)
        '
        'HL7
        '
        Me.HL7.Enabled = False
        Me.HL7.Location = New System.Drawing.Point(80, 24)
        Me.HL7.Name = StringTable.Get("", 6)
        Me.HL7.Size = New System.Drawing.Size(32, 13)
        Me.HL7.TabIndex = 62
        Me.HL7.Text = StringTable.Get("", 7)
        '
        'txtAttrWorst6
        '
        Me.txtAttrWorst6.EditValue = ""
        Me.txtAttrWorst6.Enabled = False
        Me.txtAttrWorst6.Location = New System.Drawing.Point(423, 67)
        Me.txtAttrWorst6.Name = StringTable.Get("", 3)
        Me.txtAttrWorst6.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txtAttrWorst6.Properties.Appearance.Options.UseBackColor = True
        Me.txtAttrWorst6.Properties.Appearance.Options.UseTextOptions = True
        Me.txtAttrWorst6.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtAttrWorst6.Properties.ReadOnly = True
        Me.txtAttrWorst6.Size = New System.Drawing.Size(65, 20)
        Me.txtAttrWorst6.TabIndex = 57
        '
        'txtAttrWorst5
        '
        Me.txtAttrWorst5.EditValue = ""
        Me.txtAttrWorst5.Enabled = False
        Me.txtAttrWorst5.Location = New System.Drawing.Point(352, 67)
        Me.txtAttrWorst5.Name = StringTable.Get("", 6)
        Me.txtAttrWorst5.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txtAttrWorst5.Properties.Appearance.Options.UseBackColor = True
        Me.txtAttrWorst5.Properties.Appearance.Options.UseTextOptions = True
        Me.txtAttrWorst5.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtAttrWorst5.Properties.ReadOnly = True
        Me.txtAttrWorst5.Size = New System.Drawing.Size(65, 20)
        Me.txtAttrWorst5.TabIndex = 56
        '
        'txtAttrName6
        '
        Me.txtAttrName6.EditValue = ""
        Me.txtAttrName6.Enabled = False
        Me.txtAttrName6.Location = New System.Drawing.Point(423, 42)
        Me.txtAttrName6.Name = StringTable.Get("", 5)
        Me.txtAttrName6.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txtAttrName6.Properties.Appearance.Options.UseBackColor = True
        Me.txtAttrName6.Properties.Appearance.Options.UseTextOptions = True
        Me.txtAttrName6.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtAttrName6.Properties.ReadOnly = True
        Me.txtAttrName6.Size = New System.Drawing.Size(65, 20)
        Me.txtAttrName6.TabIndex = 55
        '
        'txtAttrName5
        '
        Me.txtAttrName5.EditValue = ""
        Me.txtAttrName5.Enabled = False
        Me.txtAttrName5.Location = New System.Drawing.Point(352, 42)
        Me.txtAttrName5.Name = StringTable.Get("", 5)
        Me.txtAttrName5.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txtAttrName5.Properties.Appearance.Options.UseBackColor = True
        Me.txtAttrName5.Properties.Appearance.Options.UseTextOptions = True
        Me.txtAttrName5.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtAttrName5.Properties.ReadOnly = True
        Me.txtAttrName5.Size = New System.Drawing.Size(65, 20)
        Me.txtAttrName5.TabIndex = 54
        '
        'txtAttrWorst4
        '
        Me.txtAttrWorst4.EditValue = ""
        Me.txtAttrWorst4.Enabled = False
        Me.txtAttrWorst4.Location = New System.Drawing.Point(281, 67)
        Me.txtAttrWorst4.Name = StringTable.Get("", 4)
        Me.txtAttrWorst4.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txtAttrWorst4.Properties.Appearance.Options.UseBackColor = True
        Me.txtAttrWorst4.Properties.Appearance.Options.UseTextOptions = True
        Me.txtAttrWorst4.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtAttrWorst4.Properties.ReadOnly = True
        Me.txtAttrWorst4.Size = New System.Drawing.Size(65, 20)
        Me.txtAttrWorst4.TabIndex = 45
        '
        'txtAttrWorst3
        '
        Me.txtAttrWorst3.EditValue = ""
        Me.txtAttrWorst3.Enabled = False
        Me.txtAttrWorst3.Location = New System.Drawing.Point(210, 67)
        Me.txtAttrWorst3.Name = StringTable.Get("", 5)
        Me.txtAttrWorst3.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txtAttrWorst3.Properties.Appearance.Options.UseBackColor = True
        Me.txtAttrWorst3.Properties.Appearance.Options.UseTextOptions = True
        Me.txtAttrWorst3.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtAttrWorst3.Properties.ReadOnly = True
        Me.txtAttrWorst3.Size = New System.Drawing.Size(65, 20)
        Me.txtAttrWorst3.TabIndex = 44
        '
        'txtAttrWorst2
        '
        Me.txtAttrWorst2.EditValue = ""
        Me.txtAttrWorst2.Enabled = False
        Me.txtAttrWorst2.Location = New System.Drawing.Point(139, 67)
        Me.txtAttrWorst2.Name = StringTable.Get("", 1)
        Me.txtAttrWorst2.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txtAttrWorst2.Properties.Appearance.Options.UseBackColor = True
        Me.txtAttrWorst2.Properties.Appearance.Options.UseTextOptions = True
        Me.txtAttrWorst2.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtAttrWorst2.Properties.ReadOnly = True
        Me.txtAttrWorst2.Size = New System.Drawing.Size(65, 20)
        Me.txtAttrWorst2.TabIndex = 43
        '
        'txtAttrWorst1
        '
        Me.txtAttrWorst1.EditValue = ""
        Me.txtAttrWorst1.Location = New System.Drawing.Point(68, 67)
        Me.txtAttrWorst1.Name = StringTable.Get("", 5)
        Me.txtAttrWorst1.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txtAttrWorst1.Properties.Appearance.Options.UseBackColor = True
        Me.txtAttrWorst1.Properties.Appearance.Options.UseTextOptions = True
        Me.txtAttrWorst1.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtAttrWorst1.Properties.ReadOnly = True
        Me.txtAttrWorst1.Size = New System.Drawing.Size(65, 20)
        Me.txtAttrWorst1.TabIndex = 42
        '
        'txtAttrName4
        '
        Me.txtAttrName4.EditValue = ""
        Me.txtAttrName4.Enabled = False
        Me.txtAttrName4.Location = New System.Drawing.Point(281, 42)
        Me.txtAttrName4.Name = StringTable.Get("", 0)
        Me.txtAttrName4.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txtAttrName4.Properties.Appearance.Options.UseBackColor = True
        Me.txtAttrName4.Properties.Appearance.Options.UseTextOptions = True
        Me.txtAttrName4.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtAttrName4.Properties.ReadOnly = True
        Me.txtAttrName4.Size = New System.Drawing.Size(65, 20)
        Me.txtAttrName4.TabIndex = 41
        '
        'txtAttrName3
        '
        Me.txtAttrName3.EditValue = ""
        Me.txtAttrName3.Enabled = False
        Me.txtAttrName3.Location = New System.Drawing.Point(210, 42)
        Me.txtAttrName3.Name = StringTable.Get("", 2)
        Me.txtAttrName3.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txtAttrName3.Properties.Appearance.Options.UseBackColor = True
        Me.txtAttrName3.Properties.Appearance.Options.UseTextOptions = True
        Me.txtAttrName3.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtAttrName3.Properties.ReadOnly = True
        Me.txtAttrName3.Size = New System.Drawing.Size(65, 20)
        Me.txtAttrName3.TabIndex = 40
        '
        'txtAttrName2
        '
        Me.txtAttrName2.EditValue = ""
        Me.txtAttrName2.Enabled = False
        Me.txtAttrName2.Location = New System.Drawing.Point(139, 42)
        Me.txtAttrName2.Name = StringTable.Get("", 7)
        Me.txtAttrName2.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txtAttrName2.Properties.Appearance.Options.UseBackColor = True
        Me.txtAttrName2.Properties.Appearance.Options.UseTextOptions = True
        Me.txtAttrName2.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtAttrName2.Properties.ReadOnly = True
        Me.txtAttrName2.Size = New System.Drawing.Size(65, 20)
        Me.txtAttrName2.TabIndex = 39
        '
        'labProcesInfo
        '
        Me.labProcesInfo.Location = New System.Drawing.Point(20, 70)
        Me.labProcesInfo.Name = StringTable.Get("", 5)
        Me.labProcesInfo.Size = New System.Drawing.Size(42, 13)
        Me.labProcesInfo.TabIndex = 34
        Me.labProcesInfo.Text = StringTable.Get("", 1)
        '
        'labHDDStatus
        '
        Me.labHDDStatus.Location = New System.Drawing.Point(6, 45)
        Me.labHDDStatus.Name = StringTable.Get("", 6)
        Me.labHDDStatus.Size = New System.Drawing.Size(56, 13)
        Me.labHDDStatus.TabIndex = 32
        Me.labHDDStatus.Text = StringTable.Get("", 5)
        '
        'txtAttrName1
        '
        Me.txtAttrName1.EditValue = ""
        Me.txtAttrName1.Location = New System.Drawing.Point(68, 42)
        Me.txtAttrName1.Name = StringTable.Get("", 1)
        Me.txtAttrName1.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txtAttrName1.Properties.Appearance.Options.UseBackColor = True
        Me.txtAttrName1.Properties.Appearance.Options.UseTextOptions = True
        Me.txtAttrName1.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtAttrName1.Properties.ReadOnly = True
        Me.txtAttrName1.Size = New System.Drawing.Size(65, 20)
        Me.txtAttrName1.TabIndex = 32
        '
        'extGroupRAMInfo
        '
        Me.extGroupRAMInfo.Controls.Add(Me.labSmartAttrName)
        Me.extGroupRAMInfo.Controls.Add(Me.txtVolumePercent4)
        Me.extGroupRAMInfo.Controls.Add(Me.txtVolumePercent3)
        Me.extGroupRAMInfo.Controls.Add(Me.txtVolumePercent2)
        Me.extGroupRAMInfo.Controls.Add(Me.txtVolumePercent1)
        Me.extGroupRAMInfo.Controls.Add(Me.labSmartAttrFlags)
        Me.extGroupRAMInfo.Controls.Add(Me.labSmartAttrWorst)
        Me.extGroupRAMInfo.Controls.Add(Me.txtVolumeTotal4)
        Me.extGroupRAMInfo.Controls.Add(Me.txtVolumeFree4)
        Me.extGroupRAMInfo.Controls.Add(Me.labVolume4)
        Me.extGroupRAMInfo.Controls.Add(Me.txtVolumeFs4)
        Me.extGroupRAMInfo.Controls.Add(Me.txtVolumeTotal3)
        Me.extGroupRAMInfo.Controls.Add(Me.txtVolumeFree3)
        Me.extGroupRAMInfo.Controls.Add(Me.labVolume3)
        Me.extGroupRAMInfo.Controls.Add(Me.txtVolumeFs3)
        Me.extGroupRAMInfo.Controls.Add(Me.txtVolumeTotal2)
        Me.extGroupRAMInfo.Controls.Add(Me.txtVolumeFree2)
        Me.extGroupRAMInfo.Controls.Add(Me.labVolume2)
        Me.extGroupRAMInfo.Controls.Add(Me.txtVolumeFs2)
        Me.extGroupRAMInfo.Controls.Add(Me.txtVolumeTotal1)
        Me.extGroupRAMInfo.Controls.Add(Me.txtVolumeFree1)
        Me.extGroupRAMInfo.Controls.Add(Me.labVolume1)
        Me.extGroupRAMInfo.Controls.Add(Me.txtVolumeFs1)
        Me.extGroupRAMInfo.Location = New System.Drawing.Point(503, 298)
        Me.extGroupRAMInfo.Name = StringTable.Get("", 8)
        Me.extGroupRAMInfo.Size = New System.Drawing.Size(405, 142)
        Me.extGroupRAMInfo.TabIndex = 34
        Me.extGroupRAMInfo.Text = StringTable.Get("", 7)
        '
        'labSmartAttrName
        '
        Me.labSmartAttrName.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.labSmartAttrName.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.labSmartAttrName.Location = New System.Drawing.Point(317, 23)
        Me.labSmartAttrName.Name = StringTable.Get("", 6)
        Me.labSmartAttrName.Size = New System.Drawing.Size(80, 13)
        Me.labSmartAttrName.TabIndex = 89
        Me.labSmartAttrName.Text = StringTable.Get("", 8)
        '
        'txtVolumePercent4
        '
        Me.txtVolumePercent4.EditValue = ""
        Me.txtVolumePercent4.Enabled = False
        Me.txtVolumePercent4.Location = New System.Drawing.Point(317, 117)
        Me.txtVolumePercent4.Name = StringTable.Get("", 7)
        Me.txtVolumePercent4.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txtVolumePercent4.Properties.Appearance.Options.UseBackColor = True
        Me.txtVolumePercent4.Properties.Appearance.Options.UseTextOptions = True
        Me.txtVolumePercent4.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtVolumePercent4.Properties.ReadOnly = True
        Me.txtVolumePercent4.Size = New System.Drawing.Size(80, 20)
        Me.txtVolumePercent4.TabIndex = 88
        '
        'txtVolumePercent3
        '
        Me.txtVolumePercent3.EditValue = ""
        Me.txtVolumePercent3.Enabled = False
        Me.txtVolumePercent3.Location = New System.Drawing.Point(317, 92)
        Me.txtVolumePercent3.Name = StringTable.Get("", 2)
        Me.txtVolumePercent3.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txtVolumePercent3.Properties.Appearance.Options.UseBackColor = True
        Me.txtVolumePercent3.Properties.Appearance.Options.UseTextOptions = True
        Me.txtVolumePercent3.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtVolumePercent3.Properties.ReadOnly = True
        Me.txtVolumePercent3.Size = New System.Drawing.Size(80, 20)
        Me.txtVolumePercent3.TabIndex = 87
        '
        'txtVolumePercent2
        '
        Me.txtVolumePercent2.EditValue = ""
        Me.txtVolumePercent2.Enabled = False
        Me.txtVolumePercent2.Location = New System.Drawing.Point(317, 67)
        Me.txtVolumePercent2.Name = StringTable.Get("", 8)
        Me.txtVolumePercent2.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txtVolumePercent2.Properties.Appearance.Options.UseBackColor = True
        Me.txtVolumePercent2.Properties.Appearance.Options.UseTextOptions = True
        Me.txtVolumePercent2.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtVolumePercent2.Properties.ReadOnly = True
        Me.txtVolumePercent2.Size = New System.Drawing.Size(80, 20)
        Me.txtVolumePercent2.TabIndex = 86
        '
        'txtVolumePercent1
        '
        Me.txtVolumePercent1.EditValue = ""
        Me.txtVolumePercent1.Enabled = False
        Me.txtVolumePercent1.Location = New System.Drawing.Point(317, 42)
        Me.txtVolumePercent1.Name = StringTable.Get("", 4)
        Me.txtVolumePercent1.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txtVolumePercent1.Properties.Appearance.Options.UseBackColor = True
        Me.txtVolumePercent1.Properties.Appearance.Options.UseTextOptions = True
        Me.txtVolumePercent1.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtVolumePercent1.Properties.ReadOnly = True
        Me.txtVolumePercent1.Size = New System.Drawing.Size(80, 20)
        Me.txtVolumePercent1.TabIndex = 85
        '
        'labSmartAttrFlags
        '
        Me.labSmartAttrFlags.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.labSmartAttrFlags.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.labSmartAttrFlags.Location = New System.Drawing.Point(231, 23)
        Me.labSmartAttrFlags.Name = StringTable.Get("", 4)
        Me.labSmartAttrFlags.Size = New System.Drawing.Size(80, 13)
        Me.labSmartAttrFlags.TabIndex = 84
        Me.labSmartAttrFlags.Text = StringTable.Get("", 3)
        '
        'labSmartAttrWorst
        '
        Me.labSmartAttrWorst.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.labSmartAttrWorst.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.labSmartAttrWorst.Location = New System.Drawing.Point(67, 23)
        Me.labSmartAttrWorst.Name = StringTable.Get("", 6)
        Me.labSmartAttrWorst.Size = New System.Drawing.Size(99, 13)
        Me.labSmartAttrWorst.TabIndex = 68
        Me.labSmartAttrWorst.Text = StringTable.Get("", 5)
        '
        'txtVolumeTotal4
        '
        Me.txtVolumeTotal4.EditValue = ""
        Me.txtVolumeTotal4.Enabled = False
        Me.txtVolumeTotal4.Location = New System.Drawing.Point(231, 117)
        Me.txtVolumeTotal4.Name = StringTable.Get("", 7)
        Me.txtVolumeTotal4.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txtVolumeTotal4.Properties.Appearance.Options.UseBackColor = True
        Me.txtVolumeTotal4.Properties.Appearance.Options.UseTextOptions = True
        Me.txtVolumeTotal4.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtVolumeTotal4.Properties.ReadOnly = True
        Me.txtVolumeTotal4.Size = New System.Drawing.Size(80, 20)
        Me.txtVolumeTotal4.TabIndex = 82
        '
        'txtVolumeFree4
        '
        Me.txtVolumeFree4.EditValue = ""
        Me.txtVolumeFree4.Enabled = False
        Me.txtVolumeFree4.Location = New System.Drawing.Point(172, 117)
        Me.txtVolumeFree4.Name = StringTable.Get("", 0)
        Me.txtVolumeFree4.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txtVolumeFree4.Properties.Appearance.Options.UseBackColor = True
        Me.txtVolumeFree4.Properties.Appearance.Options.UseTextOptions = True
        Me.txtVolumeFree4.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtVolumeFree4.Properties.ReadOnly = True
        Me.txtVolumeFree4.Size = New System.Drawing.Size(53, 20)
        Me.txtVolumeFree4.TabIndex = 81
        '
        'labVolume4
        '
        Me.labVolume4.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.labVolume4.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.labVolume4.Enabled = False
        Me.labVolume4.Location = New System.Drawing.Point(5, 120)
        Me.labVolume4.Name = StringTable.Get("", 6)
        Me.labVolume4.Size = New System.Drawing.Size(57, 13)
        Me.labVolume4.TabIndex = 79
        Me.labVolume4.Text = StringTable.Get("", 5)
        Me.labVolume4.ToolTip = StringTable.Get("", 1)
        '
        'txtVolumeFs4
        '
        Me.txtVolumeFs4.EditValue = ""
        Me.txtVolumeFs4.Enabled = False
        Me.txtVolumeFs4.Location = New System.Drawing.Point(67, 117)
        Me.txtVolumeFs4.Name = StringTable.Get("", 7)
        Me.txtVolumeFs4.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txtVolumeFs4.Properties.Appearance.Options.UseBackColor = True
        Me.txtVolumeFs4.Properties.Appearance.Options.UseTextOptions = True
        Me.txtVolumeFs4.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtVolumeFs4.Properties.ReadOnly = True
        Me.txtVolumeFs4.Size = New System.Drawing.Size(99, 20)
        Me.txtVolumeFs4.TabIndex = 80
        '
        'txtVolumeTotal3
        '
        Me.txtVolumeTotal3.AllowDrop = True
        Me.txtVolumeTotal3.EditValue = ""
        Me.txtVolumeTotal3.Enabled = False
        Me.txtVolumeTotal3.Location = New System.Drawing.Point(231, 92)
        Me.txtVolumeTotal3.Name = StringTable.Get("", 7)
        Me.txtVolumeTotal3.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txtVolumeTotal3.Properties.Appearance.Options.UseBackColor = True
        Me.txtVolumeTotal3.Properties.Appearance.Options.UseTextOptions = True
        Me.txtVolumeTotal3.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtVolumeTotal3.Properties.ReadOnly = True
        Me.txtVolumeTotal3.Size = New System.Drawing.Size(80, 20)
        Me.txtVolumeTotal3.TabIndex = 78
        '
        'txtVolumeFree3
        '
        Me.txtVolumeFree3.EditValue = ""
        Me.txtVolumeFree3.Enabled = False
        Me.txtVolumeFree3.Location = New System.Drawing.Point(172, 92)
        Me.txtVolumeFree3.Name = StringTable.Get("", 0)
        Me.txtVolumeFree3.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txtVolumeFree3.Properties.Appearance.Options.UseBackColor = True
        Me.txtVolumeFree3.Properties.Appearance.Options.UseTextOptions = True
        Me.txtVolumeFree3.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtVolumeFree3.Properties.ReadOnly = True
        Me.txtVolumeFree3.Size = New System.Drawing.Size(53, 20)
        Me.txtVolumeFree3.TabIndex = 77
        '
        'labVolume3
        '
        Me.labVolume3.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.labVolume3.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.labVolume3.Enabled = False
        Me.labVolume3.Location = New System.Drawing.Point(5, 94)
        Me.labVolume3.Name = StringTable.Get("", 1)
        Me.labVolume3.Size = New System.Drawing.Size(57, 13)
        Me.labVolume3.TabIndex = 75
        Me.labVolume3.Text = StringTable.Get("", 8)
        Me.labVolume3.ToolTip = StringTable.Get("", 6)
        '
        'txtVolumeFs3
        '
        Me.txtVolumeFs3.EditValue = ""
        Me.txtVolumeFs3.Enabled = False
        Me.txtVolumeFs3.Location = New System.Drawing.Point(67, 92)
        Me.txtVolumeFs3.Name = StringTable.Get("", 5)
        Me.txtVolumeFs3.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txtVolumeFs3.Properties.Appearance.Options.UseBackColor = True
        Me.txtVolumeFs3.Properties.Appearance.Options.UseTextOptions = True
        Me.txtVolumeFs3.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtVolumeFs3.Properties.ReadOnly = True
        Me.txtVolumeFs3.Size = New System.Drawing.Size(99, 20)
        Me.txtVolumeFs3.TabIndex = 76
        '
        'txtVolumeTotal2
        '
        Me.txtVolumeTotal2.EditValue = ""
        Me.txtVolumeTotal2.Enabled = False
        Me.txtVolumeTotal2.Location = New System.Drawing.Point(231, 67)
        Me.txtVolumeTotal2.Name = StringTable.Get("", 4)
        Me.txtVolumeTotal2.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txtVolumeTotal2.Properties.Appearance.Options.UseBackColor = True
        Me.txtVolumeTotal2.Properties.Appearance.Options.UseTextOptions = True
        Me.txtVolumeTotal2.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtVolumeTotal2.Properties.ReadOnly = True
        Me.txtVolumeTotal2.Size = New System.Drawing.Size(80, 20)
        Me.txtVolumeTotal2.TabIndex = 74
        '
        'txtVolumeFree2
        '
        Me.txtVolumeFree2.EditValue = ""
        Me.txtVolumeFree2.Enabled = False
        Me.txtVolumeFree2.Location = New System.Drawing.Point(172, 67)
        Me.txtVolumeFree2.Name = StringTable.Get("", 8)
        Me.txtVolumeFree2.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txtVolumeFree2.Properties.Appearance.Options.UseBackColor = True
        Me.txtVolumeFree2.Properties.Appearance.Options.UseTextOptions = True
        Me.txtVolumeFree2.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtVolumeFree2.Properties.ReadOnly = True
        Me.txtVolumeFree2.Size = New System.Drawing.Size(53, 20)
        Me.txtVolumeFree2.TabIndex = 73
        '
        'labVolume2
        '
        Me.labVolume2.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.labVolume2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.labVolume2.Enabled = False
        Me.labVolume2.Location = New System.Drawing.Point(5, 68)
        Me.labVolume2.Name = StringTable.Get("", 7)
        Me.labVolume2.Size = New System.Drawing.Size(57, 13)
        Me.labVolume2.TabIndex = 71
        Me.labVolume2.Text = StringTable.Get("", 8)
        '
        'txtVolumeFs2
        '
        Me.txtVolumeFs2.AllowDrop = True
        Me.txtVolumeFs2.EditValue = ""
        Me.txtVolumeFs2.Enabled = False
        Me.txtVolumeFs2.Location = New System.Drawing.Point(67, 67)
        Me.txtVolumeFs2.Name = StringTable.Get("", 3)
        Me.txtVolumeFs2.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txtVolumeFs2.Properties.Appearance.Options.UseBackColor = True
        Me.txtVolumeFs2.Properties.Appearance.Options.UseTextOptions = True
        Me.txtVolumeFs2.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtVolumeFs2.Properties.ReadOnly = True
        Me.txtVolumeFs2.Size = New System.Drawing.Size(99, 20)
        Me.txtVolumeFs2.TabIndex = 72
        '
        'txtVolumeTotal1
        '
        Me.txtVolumeTotal1.EditValue = ""
        Me.txtVolumeTotal1.Enabled = False
        Me.txtVolumeTotal1.Location = New System.Drawing.Point(231, 42)
        Me.txtVolumeTotal1.Name = StringTable.Get("", 2)
        Me.txtVolumeTotal1.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txtVolumeTotal1.Properties.Appearance.Options.UseBackColor = True
        Me.txtVolumeTotal1.Properties.Appearance.Options.UseTextOptions = True
        Me.txtVolumeTotal1.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtVolumeTotal1.Properties.ReadOnly = True
        Me.txtVolumeTotal1.Size = New System.Drawing.Size(80, 20)
        Me.txtVolumeTotal1.TabIndex = 70
        '
        'txtVolumeFree1
        '
        Me.txtVolumeFree1.EditValue = ""
        Me.txtVolumeFree1.Enabled = False
        Me.txtVolumeFree1.Location = New System.Drawing.Point(172, 42)
        Me.txtVolumeFree1.Name = StringTable.Get("", 7)
        Me.txtVolumeFree1.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txtVolumeFree1.Properties.Appearance.Options.UseBackColor = True
        Me.txtVolumeFree1.Properties.Appearance.Options.UseTextOptions = True
        Me.txtVolumeFree1.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtVolumeFree1.Properties.ReadOnly = True
        Me.txtVolumeFree1.Size = New System.Drawing.Size(53, 20)
        Me.txtVolumeFree1.TabIndex = 69
        '
        'labVolume1
        '
        Me.labVolume1.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.labVolume1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.labVolume1.Enabled = False
        Me.labVolume1.Location = New System.Drawing.Point(5, 42)
        Me.labVolume1.Name = StringTable.Get("", 1)
        Me.labVolume1.Size = New System.Drawing.Size(57, 13)
        Me.labVolume1.TabIndex = 68
        Me.labVolume1.Text = StringTable.Get("", 2)
        '
        'txtVolumeFs1
        '
        Me.txtVolumeFs1.EditValue = ""
        Me.txtVolumeFs1.Enabled = False
        Me.txtVolumeFs1.Location = New System.Drawing.Point(67, 42)
        Me.txtVolumeFs1.Name = StringTable.Get("", 1)
        Me.txtVolumeFs1.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txtVolumeFs1.Properties.Appearance.Options.UseBackColor = True
        Me.txtVolumeFs1.Properties.Appearance.Options.UseTextOptions = True
        Me.txtVolumeFs1.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtVolumeFs1.Properties.ReadOnly = True
        Me.txtVolumeFs1.Size = New System.Drawing.Size(99, 20)
        Me.txtVolumeFs1.TabIndex = 68
        '
        'pInfo
        '
        Me.pInfo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pInfo.BackColor = System.Drawing.Color.Transparent
        Me.pInfo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pInfo.Location = New System.Drawing.Point(503, 21)
        Me.pInfo.MinimumSize = New System.Drawing.Size(405, 271)
        Me.pInfo.Name = StringTable.Get("", 7)
        Me.pInfo.Size = New System.Drawing.Size(405, 271)
        Me.pInfo.TabIndex = 0
        '
        'ReportDetailView
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.pageTitle = StringTable.Get("", 0)
        Me.Controls.Add(Me.pInfo)
        Me.Controls.Add(Me.extGroupRAMInfo)
        Me.Controls.Add(Me.driveHealthGroupBox)
        Me.Controls.Add(Me.groupHrdInfo)
        Me.Name = StringTable.Get("", 7)
        Me.Size = New System.Drawing.Size(914, 446)
        Me.Controls.SetChildIndex(Me.HeaderLabel, 0)
        Me.Controls.SetChildIndex(Me.groupHrdInfo, 0)
        Me.Controls.SetChildIndex(Me.driveHealthGroupBox, 0)
        Me.Controls.SetChildIndex(Me.extGroupRAMInfo, 0)
        Me.Controls.SetChildIndex(Me.pInfo, 0)
        CType(Me.txtHDDModel.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtHddSerialNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFirmware.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotalVolumes.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtReadsStatistics.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtWritesStatistics.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtReadsToWritesPercent.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMaxTemperature.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtWritesPerSecond.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPowerCycleCount.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtThermalCondition.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPoweredOnCount.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSmartAttributes.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.groupHrdInfo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.groupHrdInfo.ResumeLayout(False)
        CType(Me.pictureHDDS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtStatisticsCount.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSmartAttributeCount.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPartitionId.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTrackSize.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.driveHealthGroupBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.driveHealthGroupBox.ResumeLayout(False)
        Me.driveHealthGroupBox.PerformLayout()
        CType(Me.txtAttrWorst6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAttrWorst5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAttrName6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAttrName5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAttrWorst4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAttrWorst3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAttrWorst2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAttrWorst1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAttrName4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAttrName3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAttrName2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAttrName1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.extGroupRAMInfo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.extGroupRAMInfo.ResumeLayout(False)
        CType(Me.txtVolumePercent4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtVolumePercent3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtVolumePercent2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtVolumePercent1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtVolumeTotal4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtVolumeFree4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtVolumeFs4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtVolumeTotal3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtVolumeFree3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtVolumeFs3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtVolumeTotal2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtVolumeFree2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtVolumeFs2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtVolumeTotal1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtVolumeFree1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtVolumeFs1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
    End Sub

#Region "Component"
    Private txtHDDModel As DevExpress.XtraEditors.TextEdit
    Private cNameLabel As DevExpress.XtraEditors.LabelControl
    Private txtHddSerialNumberLabel As DevExpress.XtraEditors.LabelControl
    Private firmwareLabel As DevExpress.XtraEditors.LabelControl
    Private totalVolumesLabel As DevExpress.XtraEditors.LabelControl
    Private readsNotFoundLabel As DevExpress.XtraEditors.LabelControl
    Private writesNotFoundLabel As DevExpress.XtraEditors.LabelControl
    Private readsWritesLabel As DevExpress.XtraEditors.LabelControl
    Private writesPerSecondLabel As DevExpress.XtraEditors.LabelControl
    Private rLabel2 As DevExpress.XtraEditors.LabelControl
    Private rLabel1 As DevExpress.XtraEditors.LabelControl
    Private hL1 As DevExpress.XtraEditors.LabelControl
    Private hL2 As DevExpress.XtraEditors.LabelControl
    Private smartAttributesLabel As DevExpress.XtraEditors.LabelControl
    Private txtHddSerialNumber As DevExpress.XtraEditors.TextEdit
    Private txtFirmware As DevExpress.XtraEditors.TextEdit
    Private txtTotalVolumes As DevExpress.XtraEditors.TextEdit
    Private txtReadsStatistics As DevExpress.XtraEditors.TextEdit
    Private txtWritesStatistics As DevExpress.XtraEditors.TextEdit
    Private txtReadsToWritesPercent As DevExpress.XtraEditors.TextEdit
    Private txtMaxTemperature As DevExpress.XtraEditors.TextEdit
    Private txtWritesPerSecond As DevExpress.XtraEditors.TextEdit
    Private txtPowerCycleCount As DevExpress.XtraEditors.TextEdit
    Private txtThermalCondition As DevExpress.XtraEditors.TextEdit
    Private txtPoweredOnCount As DevExpress.XtraEditors.TextEdit
    Private txtSmartAttributes As DevExpress.XtraEditors.TextEdit
    Private groupHrdInfo As DevExpress.XtraEditors.GroupControl
    Private driveHealthGroupBox As DevExpress.XtraEditors.GroupControl
    Private labProcesInfo As DevExpress.XtraEditors.LabelControl
    Private labHDDStatus As DevExpress.XtraEditors.LabelControl
    Private txtAttrName1 As DevExpress.XtraEditors.TextEdit
    Private txtPartitionId As DevExpress.XtraEditors.TextEdit
    Private txtTrackSize As DevExpress.XtraEditors.TextEdit
    Private txtAttrWorst4 As DevExpress.XtraEditors.TextEdit
    Private txtAttrWorst3 As DevExpress.XtraEditors.TextEdit
    Private txtAttrWorst2 As DevExpress.XtraEditors.TextEdit
    Private txtAttrWorst1 As DevExpress.XtraEditors.TextEdit
    Private txtAttrName4 As DevExpress.XtraEditors.TextEdit
    Private txtAttrName3 As DevExpress.XtraEditors.TextEdit
    Private txtAttrName2 As DevExpress.XtraEditors.TextEdit
    Private hL3 As DevExpress.XtraEditors.LabelControl
    Private rLabel3 As DevExpress.XtraEditors.LabelControl
    Private HL4 As DevExpress.XtraEditors.LabelControl
    Private HL5 As DevExpress.XtraEditors.LabelControl
    Private HL6 As DevExpress.XtraEditors.LabelControl
    Private HL7 As DevExpress.XtraEditors.LabelControl
    Private extGroupRAMInfo As DevExpress.XtraEditors.GroupControl
    Private txtVolumeTotal1 As DevExpress.XtraEditors.TextEdit
    Private txtVolumeFree1 As DevExpress.XtraEditors.TextEdit
    Private labVolume1 As DevExpress.XtraEditors.LabelControl
    Private txtVolumeFs1 As DevExpress.XtraEditors.TextEdit
    Private txtVolumeTotal4 As DevExpress.XtraEditors.TextEdit
    Private txtVolumeFree4 As DevExpress.XtraEditors.TextEdit
    Private labVolume4 As DevExpress.XtraEditors.LabelControl
    Private txtVolumeFs4 As DevExpress.XtraEditors.TextEdit
    Private txtVolumeTotal3 As DevExpress.XtraEditors.TextEdit
    Private txtVolumeFree3 As DevExpress.XtraEditors.TextEdit
    Private labVolume3 As DevExpress.XtraEditors.LabelControl
    Private txtVolumeFs3 As DevExpress.XtraEditors.TextEdit
    Private txtVolumeTotal2 As DevExpress.XtraEditors.TextEdit
    Private txtVolumeFree2 As DevExpress.XtraEditors.TextEdit
    Private labVolume2 As DevExpress.XtraEditors.LabelControl
    Private txtVolumeFs2 As DevExpress.XtraEditors.TextEdit
    Private txtStatisticsCount As DevExpress.XtraEditors.TextEdit
    Private txtSmartAttributeCount As DevExpress.XtraEditors.TextEdit
    Private labTotalVolume As DevExpress.XtraEditors.LabelControl
    Private labVolumeInfo As DevExpress.XtraEditors.LabelControl
    Private labelBatteryLife As DevExpress.XtraEditors.LabelControl
    Private labelBatteryCurrent As DevExpress.XtraEditors.LabelControl
    Private txtAttrWorst6 As DevExpress.XtraEditors.TextEdit
    Private txtAttrWorst5 As DevExpress.XtraEditors.TextEdit
    Private txtAttrName6 As DevExpress.XtraEditors.TextEdit
    Private txtAttrName5 As DevExpress.XtraEditors.TextEdit
    Private txtVolumePercent4 As DevExpress.XtraEditors.TextEdit
    Private txtVolumePercent3 As DevExpress.XtraEditors.TextEdit
    Private txtVolumePercent2 As DevExpress.XtraEditors.TextEdit
    Private txtVolumePercent1 As DevExpress.XtraEditors.TextEdit
    Private labSmartAttrFlags As DevExpress.XtraEditors.LabelControl
    Private labSmartAttrWorst As DevExpress.XtraEditors.LabelControl
    Private labSmartAttrName As DevExpress.XtraEditors.LabelControl
    Private pictureHDDS As System.Windows.Forms.PictureBox
    Private pInfo As ChartControl

#End Region
End Class
