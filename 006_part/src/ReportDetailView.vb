' Fills a user control with the details of one disk from an EntryCatalog, chosen by the index
' passed to the constructor and kept in hddNumber for later refreshes. The constructor writes the
' fixed text fields once. It then fills up to four volume rows through VolumeReader and up to six
' SMART attribute rows through SmartUpdate, and hands the disk record to pInfo. RefreshFromSource
' later repeats only the SMART rows and the pInfo data, moving itself onto the UI thread first.
' InitializeActions gives the base control two action rows that share one toggle delegate.
Imports System.Reflection

Partial Public Class ReportDetailView
    Inherits BaseUserControl


    ''' <summary>
    ''' Index into sysInfo.Hdds(), fixed at construction. VolumeReader, SmartUpdate and
    ''' RefreshFromSource all read the disk at this index, so any catalog passed later must keep the
    ''' same disk order.
    ''' </summary>
    Private ReadOnly hddNumber As Integer
    Public Sub New(sysInfo As EntryCatalog, numberHardDisk As Integer)
        InitializeComponent()

        InitializeComponentsText()

        MyBase.NeedControlPanel = True
        hddNumber = numberHardDisk

        ' Every field below indexes sysInfo.Hdds() again with numberHardDisk. An index outside the
        ' array throws here, before any later panel is filled, and the constructor does not catch
        ' it.
        txtHDDModel.Text = sysInfo.Hdds()(numberHardDisk).Model()
        txtHddSerialNumber.Text = sysInfo.Hdds()(numberHardDisk).SerialNumber()
        txtFirmware.Text = sysInfo.Hdds()(numberHardDisk).Firmware()
        txtTotalVolumes.Text = sysInfo.Hdds()(numberHardDisk).TotalVolumes() & StringTable.Get("", 2) &
            sysInfo.Hdds()(numberHardDisk).TotalVolumesUnit()
        txtReadsStatistics.Text = sysInfo.Hdds()(numberHardDisk).ReadsNotFound() & StringTable.Get("", 3)
        txtWritesStatistics.Text = sysInfo.Hdds()(numberHardDisk).WritesNotFound()
        txtReadsToWritesPercent.Text = String.Format(StringTable.Get("", 2), sysInfo.Hdds()(numberHardDisk).ReadsToWritesPercent())
        txtWritesPerSecond.Text = String.Format(StringTable.Get("", 5), sysInfo.Hdds()(numberHardDisk).WritesPerSecond())
        txtThermalCondition.Text = String.Format(StringTable.Get("", 5), sysInfo.Hdds()(numberHardDisk).TemperatureInCelsius())
        txtMaxTemperature.Text = String.Format(StringTable.Get("", 0), sysInfo.Hdds()(numberHardDisk).MaxTemperature())
        txtPowerCycleCount.Text = String.Format(StringTable.Get("", 4), sysInfo.Hdds()(numberHardDisk).PowerCycleCount())
        txtPoweredOnCount.Text = sysInfo.Hdds()(numberHardDisk).PoweredOnCount()
        txtSmartAttributes.Text =
            String.Join(StringTable.Get("", 2), sysInfo.Hdds()(numberHardDisk).SmartAttributes())
        txtSmartAttributeCount.Text = sysInfo.Hdds()(numberHardDisk).SmartRaw().Length.ToString()
        txtStatisticsCount.Text = sysInfo.Hdds()(numberHardDisk).StatisticsCount().ToString()
        txtTrackSize.Text = String.Format(StringTable.Get("", 0), sysInfo.Hdds()(numberHardDisk).TrackSizePerBlock())
        txtPartitionId.Text = String.Format(StringTable.Get("", 3), sysInfo.Hdds()(numberHardDisk).PartitionId())

        ' hL3's caption is replaced only when both conditions hold: an SSD with
        ' ReadsToWritesPercent of 6 or more. A value of 5 keeps the "Partition ID:" caption set in
        ' InitializeComponentsText, and 6 replaces it.
        If sysInfo.Hdds()(numberHardDisk).DiskType() = RecordKind.Ssd Then
            If sysInfo.Hdds()(numberHardDisk).ReadsToWritesPercent() >= 6 Then
                hL3.Text = Localizator.SG.Tr("Fake S/N", 1436)
            End If
        End If

        ' The icon is looked up as an embedded resource named "Resources." plus the lowercased
        ' DeviceIconName plus ".ico", so "SSD" gives "Resources.ssd.ico". Any failure is logged
        ' and the picture box keeps its current background, so the rest of the constructor still
        ' runs.
        Try
            If sysInfo.Hdds()(numberHardDisk).DeviceIconName() IsNot Nothing Then
                pictureHDDS.BackgroundImage = _
                        ResourceImages.GetImageFromAssembly(Assembly.GetAssembly(GetType(ReportDetailView)),
                                         "Resources." & sysInfo.Hdds()(numberHardDisk).DeviceIconName().ToLowerInvariant() &
                                         ".ico")
            End If
        Catch ex As Exception
            ErrorLogger.LogToEventLog(ex)
        End Try

        ' Volume rows are filled in order for as many volumes as exist, capped at four. With two
        ' volumes, only rows 1 and 2 are enabled and written, and rows 3 and 4 stay as the
        ' designer left them.
        If sysInfo.Hdds()(numberHardDisk).VolumeInfo().Length > 0 Then
            VolumeReader(sysInfo, 0, labVolume1, txtVolumeFs1, txtVolumeFree1, txtVolumeTotal1, txtVolumePercent1)
        End If
        If sysInfo.Hdds()(numberHardDisk).VolumeInfo().Length > 1 Then _
            VolumeReader(sysInfo, 1, labVolume2, txtVolumeFs2, txtVolumeFree2, txtVolumeTotal2, txtVolumePercent2)
        If sysInfo.Hdds()(numberHardDisk).VolumeInfo().Length > 2 Then _
            VolumeReader(sysInfo, 2, labVolume3, txtVolumeFs3, txtVolumeFree3, txtVolumeTotal3, txtVolumePercent3)
        If sysInfo.Hdds()(numberHardDisk).VolumeInfo().Length > 3 Then _
            VolumeReader(sysInfo, 3, labVolume4, txtVolumeFs4, txtVolumeFree4, txtVolumeTotal4, txtVolumePercent4)
        ' This call and SmartUpdate are the two steps that RefreshFromSource repeats with a newer
        ' catalog.
        pInfo.SetData(sysInfo.Hdds()(numberHardDisk))

        SmartUpdate(sysInfo)

        InitializeActions()

        extGroupRAMInfo.BackColor = ProductInfo.PanelColor
        driveHealthGroupBox.BackColor = ProductInfo.PanelColor
        groupHrdInfo.BackColor = ProductInfo.PanelColor
    End Sub

    Private Sub InitializeActions()
        ' Each RowInfo takes a delegate that reads a Boolean registry value defaulting to False.
        ' The secondary row negates its read.
        Dim primaryCommand As RowInfo = New RowInfo(StringTable.Get("", 3), StringTable.Get("", 6), Nothing,
            Function() RegistrySettings.Read(Of Boolean)(StringTable.Get("", 7), False))
        Dim secondaryCommand As RowInfo = New RowInfo(StringTable.Get("", 0), StringTable.Get("", 6), Nothing,
            Function() Not RegistrySettings.Read(Of Boolean)(StringTable.Get("", 0), False))
        ' Both rows share this delegate. It reads a value, writes its negation, and then calls
        ' UpdateState on both rows so each evaluates its delegate again.
        Dim toggle As Action = Sub()
                                   Dim current As Boolean = RegistrySettings.Read(Of Boolean)(StringTable.Get("", 1), False)
                                   RegistrySettings.Write(Of Boolean)(StringTable.Get("", 6), Not current)
                                   primaryCommand.UpdateState()
                                   secondaryCommand.UpdateState()
                               End Sub
        secondaryCommand.PerformActionButtonAction = toggle
        primaryCommand.PerformActionButtonAction = toggle
        ' In VB, items(1) declares a two-element array with indices 0 and 1.
        Dim items(1) As RowInfo
        items(0) = primaryCommand
        items(1) = secondaryCommand
        MyBase.ActionItems = items
    End Sub

    Private Sub InitializeComponentsText()
        HeaderLabel.Text = Localizator.SG.Tr("General Information", 1443)

        cNameLabel.Text = Localizator.SG.Tr("Hardrive name:", 1251)
        txtHddSerialNumberLabel.Text = Localizator.SG.Tr("Serial Number:", 1402)
        firmwareLabel.Text = Localizator.SG.Tr("Firmware", 1444)
        totalVolumesLabel.Text = Localizator.SG.Tr("Total volumes:", 1404)
        readsNotFoundLabel.Text = Localizator.SG.Tr("Reads statistics not found:", 1445)
        writesNotFoundLabel.Text = Localizator.SG.Tr("Writes statistics not found:", 1446)
        readsWritesLabel.Text = Localizator.SG.Tr("Reads / Writes statistics:", 1447)
        writesPerSecondLabel.Text = Localizator.SG.Tr("Writes per second:", 1327)
        rLabel2.Text = Localizator.SG.Tr("Temperature in celsius:", 1448)
        rLabel1.Text = Localizator.SG.Tr("Maximum temperature:", 1449)
        hL1.Text = Localizator.SG.Tr("Power cycle count:", 1450)
        hL2.Text = Localizator.SG.Tr("Powered On Count:", 1451)
        smartAttributesLabel.Text = Localizator.SG.Tr("Smart Attributes:", 1452)


        groupHrdInfo.Text = Localizator.SG.Tr("Main information", 1443)
        labTotalVolume.Text = Localizator.SG.Tr("Information about total volume", 1453)
        labVolumeInfo.Text = Localizator.SG.Tr("Information about volume", 1454)
        hL3.Text = Localizator.SG.Tr("Partition ID:", 1455)
        rLabel3.Text = Localizator.SG.Tr("Track Size Per Block:", 1456)

        'Drive health section
        driveHealthGroupBox.Text = Localizator.SG.Tr("Drive Health Info", 1457)
        labelBatteryLife.Text = Localizator.SG.Tr("Model:", 1458)
        labelBatteryCurrent.Text = Localizator.SG.Tr("Status", 1459)
        HL4.Text = Localizator.SG.Tr("Serial Number:", 1460)
        HL5.Text = Localizator.SG.Tr("Firmware", 1461)
        HL6.Text = Localizator.SG.Tr("Power Cycle Count:", 1462)
        HL7.Text = Localizator.SG.Tr("Last detected temperature:", 1463)

        labProcesInfo.Text = Localizator.SG.Tr("Short process Information", 1464)
        labHDDStatus.Text = Localizator.SG.Tr("Dynamic data:", 1465)

        extGroupRAMInfo.Text = Localizator.SG.Tr("Short information about RAM strip", 1466)

        'Smart attr
        labSmartAttrName.Text = Localizator.SG.Tr("Attribute Name:", 1467)
        labSmartAttrFlags.Text = Localizator.SG.Tr("Attribute Flags", 1468)
        labSmartAttrWorst.Text = Localizator.SG.Tr("Attribute Worst:", 2558)

        'Additional hints
        labVolume4.Text = Localizator.SG.Tr("HDD`s is a mechanical device", 1469)
        labVolume4.ToolTip = Localizator.SG.Tr("SSD`s is a electronic device", 1470)
        labVolume3.ToolTip = Localizator.SG.Tr("SSD`s is a electronic device", 1470)
        labVolume2.Text = Localizator.SG.Tr("HDD`s is a mechanical device", 1469)
        labVolume1.Text = Localizator.SG.Tr("HDD`s is a mechanical device", 1469)

        pageTitle = Localizator.SG.Tr("General Information", 1443)
    End Sub

    ''' <summary>
    ''' Returns silently unless the control sits two levels deep in a parent chain, has a handle and
    ''' is not disposed, because Invoke below needs a live handle.
    ''' </summary>
    Public Sub RefreshFromSource(sysInfo As EntryCatalog)
        Try
            If Parent Is Nothing OrElse Parent.Parent Is Nothing Then Exit Sub
            If Not IsHandleCreated OrElse IsDisposed Then Exit Sub

            ' Off the UI thread, the method re-enters itself through Invoke, which blocks until
            ' the UI thread has run it. The guards above are checked again on that pass.
            If InvokeRequired Then
                Dim d As New MethodInvoker(Sub() Me.RefreshFromSource(sysInfo))
                Invoke(d)
                Exit Sub
            End If

            SmartUpdate(sysInfo)
            pInfo.SetData(sysInfo.Hdds()(hddNumber))
        Catch ex As Exception
            ' Any exception, including a bad index or a failure inside Invoke, is logged instead
            ' of reaching the caller.
            ErrorLogger.LogToEventLog(ex)

        End Try
    End Sub


    ''' <summary>
    ''' Enables the five controls of one volume row, then writes the volume's label with a status
    ''' hint, its file system name, free space, total space and free percentage.
    ''' </summary>
    Private Sub VolumeReader(sysInfo As EntryCatalog,
                             volumeNumber As Integer,
                             volumeName As Control,
                             fileSystemBox As Control,
                             freeSpaceBox As Control,
                             totalSpaceBox As Control, freePercentBox As Control)
        freePercentBox.Enabled = True
        totalSpaceBox.Enabled = True
        freeSpaceBox.Enabled = True
        fileSystemBox.Enabled = True
        volumeName.Enabled = True


        Dim volume As ReportSlot = sysInfo.Hdds()(hddNumber).VolumeInfo()(volumeNumber)

        Dim tVolHint As String = ""
        ' Any status other than Active, Inactive or Dynamic falls to the last branch and gets the
        ' sector hint.
        If volume.Status() = SlotStatus.Active Then
            tVolHint = Localizator.SG.Tr("Volume is active", 1437)
        ElseIf volume.Status() = SlotStatus.Inactive Then
            tVolHint = Localizator.SG.Tr("Volume is inactive", 1438)
        ElseIf volume.Status() = SlotStatus.Dynamic Then
            tVolHint = Localizator.SG.Tr("Volume is dynamic", 1439)
        Else
            tVolHint = Localizator.SG.Tr("Volume is found on disk sector", 1440)
        End If

        ' The label is passed as {0} and the hint as {1}. Which of them appears depends on the
        ' format string returned by StringTable.
        volumeName.Text = String.Format(StringTable.Get("", 6), volume.Label(), tVolHint)
        fileSystemBox.Text = volume.FsName() & Localizator.SG.Tr("Free disk space: ", 1441)
        freeSpaceBox.Text = StringTable.Get("", 0) & volume.FreeMb()
        totalSpaceBox.Text = volume.TotalMb() & Localizator.SG.Tr("Mb total available space", 2553)
        freePercentBox.Text = volume.FreePercent() & Localizator.SG.Tr("% disk space is free", 1442)
    End Sub


    ''' <summary>
    ''' Fills up to six SMART rows, one per SmartRaw entry in order: entry 0 goes to the row headed
    ''' by HL7 and entry 5 to the row headed by labelBatteryLife. Rows beyond the array length are
    ''' neither enabled nor cleared, so a refresh with a shorter array leaves earlier text in the
    ''' later rows.
    ''' </summary>
    Private Sub SmartUpdate(sysInfo As EntryCatalog)
        If sysInfo.Hdds()(hddNumber).SmartRaw().Length > 0 Then _
            SmartAttributeReader(sysInfo, 0, HL7, txtAttrName1, txtAttrWorst1)
        If sysInfo.Hdds()(hddNumber).SmartRaw().Length > 1 Then _
            SmartAttributeReader(sysInfo, 1, HL6, txtAttrName2, txtAttrWorst2)
        If sysInfo.Hdds()(hddNumber).SmartRaw().Length > 2 Then _
            SmartAttributeReader(sysInfo, 2, HL5, txtAttrName3, txtAttrWorst3)
        If sysInfo.Hdds()(hddNumber).SmartRaw().Length > 3 Then _
            SmartAttributeReader(sysInfo, 3, HL4, txtAttrName4, txtAttrWorst4)
        If sysInfo.Hdds()(hddNumber).SmartRaw().Length > 4 Then _
            SmartAttributeReader(sysInfo, 4, labelBatteryCurrent, txtAttrName5, txtAttrWorst5)
        If sysInfo.Hdds()(hddNumber).SmartRaw().Length > 5 Then _
            SmartAttributeReader(sysInfo, 5, labelBatteryLife, txtAttrName6, txtAttrWorst6)
    End Sub

    ''' <summary>
    ''' attributeNumber must be below SmartRaw().Length, which SmartUpdate checks before each call.
    ''' The row's three controls are enabled before the attribute's Name and Worst are formatted
    ''' into the two text boxes.
    ''' </summary>
    Private Sub SmartAttributeReader(systemInfo As EntryCatalog, attributeNumber As Integer, headerLabel As Control,
                                     nameTextbox As Control, worstTextbox As Control)
        worstTextbox.Enabled = True
        nameTextbox.Enabled = True
        headerLabel.Enabled = True

        nameTextbox.Text = String.Format(StringTable.Get("", 4),
                                         systemInfo.Hdds()(hddNumber).SmartRaw()(attributeNumber).Name())
        worstTextbox.Text =
            String.Format(StringTable.Get("", 3),
                          systemInfo.Hdds()(hddNumber).SmartRaw()(attributeNumber).Worst)
    End Sub
End Class
