''' <summary>
''' Shows one logical disk from an EntryCatalog, chosen by index, together with up to four of its
''' physical disks. The constructor fills the logical disk fields first. It then calls
''' InitializeDiskControls once for each physical disk that exists, passing each disk its own fixed
''' set of seven controls. Slots past the number of physical disks keep their designer state.
''' InitializeLocalization sets the localized label texts and runs both before and after the data is
''' loaded.
''' </summary>
Public Class DetailsForm
    Inherits BaseUserControl

    Public Sub New(ByVal catalog As EntryCatalog, ByVal index As Integer)
        InitializeComponent()
        InitializeLocalization()
        ' The page title is a resource format string filled with the catalog index.
        pageTitle = String.Format(My.Resources._243, index)
        ' The index must lie within DiskInformations(), or the lookup throws before any field is
        ' filled.
        Dim logicalDisk As OrderItem = catalog.DiskInformations()(index)

        Me.txt_name.Text = logicalDisk.Disk_Name
        ' Capacity is concatenated with a localized unit suffix, so a capacity of 500 shows as
        ' "500" followed by that suffix.
        Me.txt_cap.Text = logicalDisk.DiskCapacity & Localizator.SG.Tr("GB", 1471)
        Me.TextEdit3.Text = logicalDisk.DiskPartitions
        Me.TextEdit4.Text = logicalDisk.DiskFreeSpace
        Me.TextEdit5.Text = logicalDisk.DiskFile
        Me.TextEdit6.Text = logicalDisk.DiskCompression
        Me.TextEdit8.Text = String.Format(My.Resources._1633, logicalDisk.DiskNumber, logicalDisk.LogicalDisk)

        ' Each guard fills one slot only if that many physical disks exist. With two disks, only
        ' slots 0 and 1 are enabled and filled. A fifth or later disk is never shown.
        If logicalDisk.PhysicalDisks().Length > 0 Then
            InitializeDiskControls(logicalDisk.PhysicalDisks()(0), Me.txt_phisicalDisks_0, Me.txt_phisicalDisksInterface_0, Me.TextEdit9, Me.TextEdit18, Me.TextEdit21, Me.TextEdit22, Me.TextEdit27)
        End If
        If logicalDisk.PhysicalDisks().Length > 1 Then
            InitializeDiskControls(logicalDisk.PhysicalDisks()(1), Me.txt_phisicalDisks_1, Me.TextEdit14, Me.TextEdit19, Me.TextEdit23, Me.TextEdit24, Me.TextEdit28, Me.TextEdit29)
        End If

        If logicalDisk.PhysicalDisks().Length > 2 Then
            InitializeDiskControls(logicalDisk.PhysicalDisks()(2), Me.txt_phisicalDisks_2, Me.TextEdit15, Me.TextEdit20, Me.TextEdit17, Me.TextEdit32, Me.TextEdit25, Me.TextEdit36)
        End If

        If logicalDisk.PhysicalDisks().Length > 3 Then
            InitializeDiskControls(logicalDisk.PhysicalDisks()(3), Me.TextEdit30, Me.TextEdit31, Me.TextEdit16, Me.TextEdit7, Me.TextEdit26, Me.TextEdit39, Me.TextEdit40)
        End If
        ' This sets the same label texts a second time and touches no data fields.
        InitializeLocalization()

    End Sub

    Private Sub InitializeLocalization()

        Me.TextBox6.Text = Localizator.SG.Tr("Physical disks", 1474)
        Me.Label2.Text = Localizator.SG.Tr("name", 1475)
        Me.Label4.Text = Localizator.SG.Tr("size", 1330)

        Me.Label5.Text = Localizator.SG.Tr("formfat", 1476)
        Me.Label6.Text = Localizator.SG.Tr("p state", 1326)

        Me.Label7.Text = Localizator.SG.Tr("model", 1477)
        Me.Label8.Text = Localizator.SG.Tr("status", 1303)
        Me.Label1.Text = Localizator.SG.Tr("serial number", 1301)
        Me.Label13.Text = Localizator.SG.Tr("Hard drive disk", 1478)
        Me.TextBox8.Text = Localizator.SG.Tr("Logical disk", 1480)
        Me.Label14.Text = Localizator.SG.Tr("name", 1432)
        Me.Label15.Text = Localizator.SG.Tr("size", 1433)
        Me.Label16.Text = Localizator.SG.Tr("space free", 1431)
        Me.Label17.Text = Localizator.SG.Tr("file", 1430)
        Me.Label18.Text = Localizator.SG.Tr("compression", 1479)
    End Sub

    ''' <summary>
    ''' Each control is enabled and filled from the matching disk property, so the controls at each
    ''' call site must be passed in this parameter order.
    ''' </summary>
    Private Sub InitializeDiskControls(ByVal disk As OrderItem.LotDetail, ByVal capacityEdit As Control, ByVal interfaceEdit As Control, ByVal modelEdit As Control, ByVal serialEdit As Control, ByVal mediaTypeEdit As Control, ByVal partitionCountEdit As Control, ByVal statusEdit As Control)
        capacityEdit.Enabled = True
        interfaceEdit.Enabled = True
        modelEdit.Enabled = True
        serialEdit.Enabled = True
        mediaTypeEdit.Enabled = True
        partitionCountEdit.Enabled = True
        statusEdit.Enabled = True
        capacityEdit.Text = disk.Capacity & Localizator.SG.Tr(" GB", 1472)
        interfaceEdit.Text = disk.InterfaceType

        modelEdit.Text = disk.Model
        serialEdit.Text = disk.SerialNumber
        mediaTypeEdit.Text = disk.MediaType.ToString
        partitionCountEdit.Text = disk.PartitionCount.ToString
        ' Status goes through a resource format string rather than being shown raw.
        statusEdit.Text = String.Format(My.Resources._791, disk.Status)
    End Sub

    Private Sub TextEdit28_EditValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TextEdit28.EditValueChanged


    End Sub


    Private Sub TextEdit36_EditValueChanged(sender As Object, e As EventArgs) Handles TextEdit36.EditValueChanged
    End Sub
End Class
