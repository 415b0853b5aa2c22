Imports SystemInformer

Public Class DetailsForm
    Inherits BaseUserControl

    Public Sub New(ByVal Computer As EntryCatalog, ByVal index As Integer)
        InitializeComponent()
        InitializeLocalization()
        pageTitle = String.Format(My.Resources._243, index)
        Dim dv As OrderItem = Computer.DiskInformations()(index)

        Me.txt_name.Text = dv.Disk_Name
        Me.txt_cap.Text = dv.DiskCapacity & Localizator.SG.Tr("GB", 1471)
        Me.TextEdit3.Text = dv.DiskPartitions
        Me.TextEdit4.Text = dv.DiskFreeSpace
        Me.TextEdit5.Text = dv.DiskFile
        Me.TextEdit6.Text = dv.DiskCompression
        Me.TextEdit8.Text = String.Format(My.Resources._1633, dv.DiskNumber, dv.LogicalDisk)

        If dv.PhysicalDisks().Length > 0 Then
            InitializeDiskControls(dv.PhysicalDisks()(0), Me.txt_phisicalDisks_0, Me.txt_phisicalDisksInterface_0, Me.TextEdit9, Me.TextEdit18, Me.TextEdit21, Me.TextEdit22, Me.TextEdit27)
        End If
        If dv.PhysicalDisks().Length > 1 Then
            InitializeDiskControls(dv.PhysicalDisks()(1), Me.txt_phisicalDisks_1, Me.TextEdit14, Me.TextEdit19, Me.TextEdit23, Me.TextEdit24, Me.TextEdit28, Me.TextEdit29)
        End If

        If dv.PhysicalDisks().Length > 2 Then
            InitializeDiskControls(dv.PhysicalDisks()(2), Me.txt_phisicalDisks_2, Me.TextEdit15, Me.TextEdit20, Me.TextEdit17, Me.TextEdit32, Me.TextEdit25, Me.TextEdit36)
        End If

        If dv.PhysicalDisks().Length > 3 Then
            InitializeDiskControls(dv.PhysicalDisks()(3), Me.TextEdit30, Me.TextEdit31, Me.TextEdit16, Me.TextEdit7, Me.TextEdit26, Me.TextEdit39, Me.TextEdit40)
        End If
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

    Private Sub InitializeDiskControls(ByVal DiskType As OrderItem.LotDetail, ByVal control0 As Control, ByVal control1 As Control, ByVal control2 As Control, ByVal control3 As Control, ByVal control4 As Control, ByVal control5 As Control, ByVal control6 As Control)
        control0.Enabled = True
        control1.Enabled = True
        control2.Enabled = True
        control3.Enabled = True
        control4.Enabled = True
        control5.Enabled = True
        control6.Enabled = True
        control0.Text = DiskType.Capacity & Localizator.SG.Tr(" GB", 1472)
        control1.Text = DiskType.InterfaceType.ToString

        control2.Text = DiskType.Model.ToString
        control3.Text = DiskType.SerialNumber.ToString
        control4.Text = DiskType.MediaType.ToString
        control5.Text = DiskType.PartitionCount.ToString
        control6.Text = String.Format(My.Resources._791, DiskType.Status)
    End Sub

    Private Sub TextEdit28_EditValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TextEdit28.EditValueChanged


    End Sub


    Private Sub TextEdit36_EditValueChanged(sender As Object, e As EventArgs) Handles TextEdit36.EditValueChanged
    End Sub
End Class
