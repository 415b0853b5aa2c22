Imports System.IO
Imports System.Net.NetworkInformation

''' <summary>
''' One snapshot of what the first page shows: the disks with their SMART data (from the SMART reader), the volumes
''' of this machine, the user, the system and the display
''' </summary>
Public Class EntryCatalog
    Private ReadOnly _hdds As ReadingSource()
    Private ReadOnly _sections As Section()
    Private ReadOnly _entries As Entry()
    Private ReadOnly _disks As OrderItem()

    Public Sub New(ByVal hdds As ReadingSource())
        _hdds = hdds
        _sections = hdds.Where(Function(h) h.HasValidSmart()).Select(Function(h) New Section(h)).ToArray()
        _entries = hdds.Select(Function(h) New Entry(h)).ToArray()
        _disks = DriveInfo.GetDrives().Where(Function(d) d.DriveType = DriveType.Fixed AndAlso d.IsReady).
            Select(Function(d) New OrderItem(d, hdds)).ToArray()
    End Sub

    ''' <summary>The disks</summary>
    Public Function Hdds() As ReadingSource()
        Return _hdds
    End Function

    ''' <summary>The SMART tables of the disks whose SMART data is valid</summary>
    Public Function Sections() As Section()
        Return _sections
    End Function

    ''' <summary>The health of each disk</summary>
    Public Function GetEntries() As Entry()
        Return _entries
    End Function

    ''' <summary>The logical disks (fixed volumes) of this machine</summary>
    Public Function DiskInformations() As OrderItem()
        Return _disks
    End Function

    Public ReadOnly Property UserInfo As New UserSummary()
    Public ReadOnly Property VideoInfo As New SystemSummary()
End Class

''' <summary>
''' One SMART attribute: value, worst and threshold as the disk gives them (a temperature in °C), and its state
''' </summary>
Public Class Reading
    Public ReadOnly Id As Integer
    Public ReadOnly Property Name As String
    Public ReadOnly Value As Integer
    Public ReadOnly Worst As Integer
    Public ReadOnly Threshold As Integer
    Public ReadOnly Raw As Long
    Public ReadOnly Flags As ReadingFlags

    Public Sub New(ByVal row As String())
        Id = Integer.Parse(row(0))
        Name = row(1)
        Worst = Integer.Parse(row(3))
        Threshold = Integer.Parse(row(4))
        Raw = Long.Parse(row(5))
        If Id = ReadingSource.TemperatureId OrElse Id = ReadingSource.AirflowTemperatureId Then
            Value = CInt(Raw And &HFF)
            Flags = ReadingFlags.Temperature
        Else
            Value = Integer.Parse(row(2))
            If Threshold > 0 AndAlso Value <= Threshold Then
                Flags = ReadingFlags.Critical2
            ElseIf Threshold > 0 AndAlso Worst <= Threshold Then
                Flags = ReadingFlags.Warning2
            Else
                Flags = ReadingFlags.Good
            End If
        End If
    End Sub
End Class

''' <summary>
''' State of a SMART attribute: Critical2 is below its threshold now, Warning2 was below it once, Temperature marks a temperature reading
''' </summary>
Public Enum ReadingFlags
    Good
    Warning
    Good3
    Critical2
    Warning2
    Unknown3
    Unknown2
    good2
    Unknown
    Temperature
    Good4
    OverHeatCritive
End Enum

Public Enum RecordKind
    Hdd
    Ssd
End Enum

Public Enum SlotStatus
    Active
    Inactive
    Dynamic
End Enum

''' <summary>
''' The SMART table of one disk
''' </summary>
Public Class Section
    Private ReadOnly _disk As ReadingSource

    Public Sub New(ByVal disk As ReadingSource)
        _disk = disk
    End Sub

    Public Function Name() As String
        Return _disk.Model()
    End Function

    Public Function Attributes() As Reading()
        Return _disk.SmartRaw()
    End Function
End Class

''' <summary>
''' One disk as the SMART reader read it: identity, attributes, temperature sensors and the volumes on it
''' </summary>
Public Class ReadingSource
    Friend Const TemperatureId As Integer = 194
    Friend Const AirflowTemperatureId As Integer = 190
    Private Const PowerOnHoursId As Integer = 9
    Private Const PowerCycleId As Integer = 12
    Private Const LbasWrittenId As Integer = 241
    Private Const LbasReadId As Integer = 242

    Private ReadOnly _number As Integer
    Private ReadOnly _model As String
    Private ReadOnly _serial As String
    Private ReadOnly _firmware As String
    Private ReadOnly _interface As String
    Private ReadOnly _kind As RecordKind
    Private ReadOnly _sectorSize As Integer
    Private ReadOnly _readings As Reading()
    Private ReadOnly _sensors As SensorReading()
    Private ReadOnly _volumes As ReportSlot()

    Public Sub New(ByVal device As SmartDevice, ByVal number As Integer)
        _number = number
        _model = device.Identify("model")
        _serial = device.Identify("serial")
        _firmware = device.Identify("firmware")
        _interface = device.Identify("interface")
        _kind = If(device.Identify("rotation") = "0", RecordKind.Ssd, RecordKind.Hdd)
        Integer.TryParse(device.Identify("sectorsize"), _sectorSize)
        _readings = device.ReadAttributes().Select(Function(row) New Reading(row)).ToArray()
        _volumes = device.Volumes().Select(Function(root) New ReportSlot(New DriveInfo(root))).ToArray()
        Dim sensors As Single()() = device.ReadSensors()
        Dim peak As Single = sensors.Select(Function(s) s(0)).Concat(Temperatures()).DefaultIfEmpty(0).Max()
        _sensors = sensors.Select(Function(s) New SensorReading(s(0), If(s.Length > 2, New SensorLimits(peak, s(1), s(2)), Nothing))).ToArray()
    End Sub

    ''' <summary>True when the disk gave an attribute table whose ids and values are in the SMART ranges</summary>
    Public Function HasValidSmart() As Boolean
        Return _readings.Length > 0 AndAlso _readings.All(Function(r) r.Id > 0 AndAlso r.Id < 255 AndAlso
                                                              r.Worst >= 0 AndAlso r.Worst <= 255 AndAlso r.Threshold >= 0 AndAlso r.Threshold <= 255)
    End Function

    ''' <summary>True when no attribute is below its threshold</summary>
    Public Function IsHealthy() As Boolean
        Return Not _readings.Any(Function(r) r.Flags = ReadingFlags.Critical2)
    End Function

    Private Function Temperatures() As IEnumerable(Of Single)
        Return _readings.Where(Function(r) r.Flags = ReadingFlags.Temperature).Select(Function(r) CSng(r.Value))
    End Function

    Private Function RawOf(ByVal id As Integer) As Long
        Dim r As Reading = _readings.FirstOrDefault(Function(x) x.Id = id)
        Return If(r Is Nothing, -1, r.Raw)
    End Function

    Public Function Number() As Integer
        Return _number
    End Function

    Public Function Model() As String
        Return _model
    End Function

    Public Function SerialNumber() As String
        Return _serial
    End Function

    Public Function Firmware() As String
        Return _firmware
    End Function

    Public Function InterfaceType() As String
        Return _interface
    End Function

    ''' <summary>The size of the volumes on the disk, in TotalVolumesUnit</summary>
    Public Function TotalVolumes() As Double
        Return Math.Round(_volumes.Sum(Function(v) CDbl(v.TotalMb())) / 1024, 1)
    End Function

    Public Function TotalVolumesUnit() As String
        Return Localizator.SG.Tr("GB", 1471)
    End Function

    Public Function ReadsNotFound() As Boolean
        Return RawOf(LbasReadId) < 0
    End Function

    Public Function WritesNotFound() As Boolean
        Return RawOf(LbasWrittenId) < 0
    End Function

    ''' <summary>The data read as a percentage of the data written; 0 without both counts</summary>
    Public Function ReadsToWritesPercent() As Long
        If ReadsNotFound() OrElse WritesNotFound() OrElse RawOf(LbasWrittenId) = 0 Then Return 0
        Return RawOf(LbasReadId) * 100 \ RawOf(LbasWrittenId)
    End Function

    ''' <summary>Bytes written per second of power-on time</summary>
    Public Function WritesPerSecond() As Double
        If WritesNotFound() OrElse PoweredOnCount() <= 0 Then Return 0
        Return Math.Round(CDbl(RawOf(LbasWrittenId)) * _sectorSize / (PoweredOnCount() * 3600.0), 1)
    End Function

    ''' <summary>The first sensor's reading, else the temperature attribute (°C)</summary>
    Public Function TemperatureInCelsius() As Single
        If _sensors.Length > 0 Then Return _sensors(0).Value()
        Return Temperatures().DefaultIfEmpty(0).First()
    End Function

    ''' <summary>The highest of the sensor readings and the temperature attributes (°C)</summary>
    Public Function MaxTemperature() As Single
        Return _sensors.Select(Function(s) s.Value()).Concat(Temperatures()).DefaultIfEmpty(0).Max()
    End Function

    ''' <summary>The lowest sensor reading (°C)</summary>
    Public Function MinTemperature() As Single
        Return _sensors.Select(Function(s) s.Value()).Concat(Temperatures()).DefaultIfEmpty(0).Min()
    End Function

    Public Function PowerCycleCount() As Long
        Return RawOf(PowerCycleId)
    End Function

    ''' <summary>Power-on hours</summary>
    Public Function PoweredOnCount() As Long
        Return RawOf(PowerOnHoursId)
    End Function

    Public Function SmartAttributes() As String()
        Return _readings.Select(Function(r) r.Name).ToArray()
    End Function

    Public Function SmartRaw() As Reading()
        Return _readings
    End Function

    ''' <summary>How many of the read and write counts the disk keeps</summary>
    Public Function StatisticsCount() As Integer
        Return If(ReadsNotFound(), 0, 1) + If(WritesNotFound(), 0, 1)
    End Function

    ''' <summary>Bytes per sector</summary>
    Public Function TrackSizePerBlock() As Integer
        Return _sectorSize
    End Function

    Public Function PartitionId() As Integer
        Return _number
    End Function

    Public Function DiskType() As RecordKind
        Return _kind
    End Function

    Public Function DeviceIconName() As String
        Return _kind.ToString()
    End Function

    Public Function VolumeInfo() As ReportSlot()
        Return _volumes
    End Function

    ''' <summary>The temperature sensors</summary>
    Public Function Sensors() As SensorReading()
        Return _sensors
    End Function

    ''' <summary>The first sensor's highest operating temperature (°C)</summary>
    Public Function GetThreshold() As Integer
        If _sensors.Length = 0 OrElse _sensors(0).Limits() Is Nothing Then Return 0
        Return CInt(_sensors(0).Limits().Highest())
    End Function
End Class

''' <summary>
''' One temperature sensor: its reading and, where the disk tells them, its limits (°C)
''' </summary>
Public Class SensorReading
    Private ReadOnly _value As Single
    Private ReadOnly _limits As SensorLimits

    Public Sub New(ByVal value As Single, ByVal limits As SensorLimits)
        _value = value
        _limits = limits
    End Sub

    Public Function Value() As Single
        Return _value
    End Function

    Public Function Limits() As SensorLimits
        Return _limits
    End Function
End Class

''' <summary>
''' The highest temperature seen (Peak), the lowest (Lowest) and the highest (Highest) operating temperature (°C)
''' </summary>
Public Class SensorLimits
    Private ReadOnly _peak, _lowest, _highest As Single

    Public Sub New(ByVal peak As Single, ByVal lowest As Single, ByVal highest As Single)
        _peak = peak
        _lowest = lowest
        _highest = highest
    End Sub

    Public Function Peak() As Single
        Return _peak
    End Function

    Public Function Lowest() As Single
        Return _lowest
    End Function

    Public Function Highest() As Single
        Return _highest
    End Function
End Class

''' <summary>
''' One volume of a disk, read from the machine
''' </summary>
Public Class ReportSlot
    Private ReadOnly _drive As DriveInfo

    Public Sub New(ByVal drive As DriveInfo)
        _drive = drive
    End Sub

    Public Function Root() As String
        Return _drive.Name
    End Function

    Public Function Status() As SlotStatus
        Return If(_drive.IsReady, SlotStatus.Active, SlotStatus.Inactive)
    End Function

    Public Function Label() As String
        Return If(_drive.IsReady AndAlso _drive.VolumeLabel <> "", _drive.VolumeLabel, _drive.Name)
    End Function

    Public Function FsName() As String
        Return If(_drive.IsReady, _drive.DriveFormat, "")
    End Function

    Public Function FreeMb() As Long
        Return If(_drive.IsReady, _drive.AvailableFreeSpace \ 1048576, 0)
    End Function

    Public Function TotalMb() As Long
        Return If(_drive.IsReady, _drive.TotalSize \ 1048576, 0)
    End Function

    Public Function FreePercent() As Long
        Return If(TotalMb() > 0, FreeMb() * 100 \ TotalMb(), 0)
    End Function
End Class

''' <summary>
''' The health of one disk: identity, volumes, temperatures and use
''' </summary>
Public Class Entry
    Private ReadOnly _disk As ReadingSource

    Public Sub New(ByVal disk As ReadingSource)
        _disk = disk
    End Sub

    Public Function GetName() As String
        Return _disk.Model()
    End Function

    Public Function GetDescription() As String
        Return _disk.SerialNumber()
    End Function

    Public Function GetVersion() As String
        Return If(_disk.Firmware() = "", Nothing, _disk.Firmware())
    End Function

    Public Function GetKind() As String
        Return _disk.DiskType().ToString()
    End Function

    Public Function GetSize() As String
        Return _disk.TotalVolumes() & " " & _disk.TotalVolumesUnit()
    End Function

    ''' <summary>The number of volumes</summary>
    Public Function GetCount() As Integer
        Return _disk.VolumeInfo().Length
    End Function

    ''' <summary>The fullest volume's used percentage</summary>
    Public Function GetPeak() As Long
        Return _disk.VolumeInfo().Select(Function(v) 100 - v.FreePercent()).DefaultIfEmpty(0).Max()
    End Function

    ''' <summary>The volumes' total size (MB)</summary>
    Public Function GetTotal() As Long
        Return _disk.VolumeInfo().Sum(Function(v) v.TotalMb())
    End Function

    Public Function GetItems() As EntryItem()
        Return _disk.VolumeInfo().Select(Function(v) New EntryItem(v.Label())).ToArray()
    End Function

    ''' <summary>The fullest volume, -1 without volumes</summary>
    Public Function GetSelectedIndex() As Integer
        Dim volumes As ReportSlot() = _disk.VolumeInfo()
        If volumes.Length = 0 Then Return -1
        Return Array.IndexOf(volumes, volumes.OrderBy(Function(v) v.FreePercent()).First())
    End Function

    Public Function GetTemperature() As Single
        Return _disk.TemperatureInCelsius()
    End Function

    Public Function GetMinTemperature() As Single
        Return _disk.MinTemperature()
    End Function

    Public Function GetMaxTemperature() As Single
        Return _disk.MaxTemperature()
    End Function

    ''' <summary>Power-on hours</summary>
    Public Function GetUsage() As Long
        Return _disk.PoweredOnCount()
    End Function

    ''' <summary>Power cycles, -1 where the disk keeps no count</summary>
    Public Function GetUsageDetail() As Long
        Return _disk.PowerCycleCount()
    End Function
End Class

Public Class EntryItem
    Private ReadOnly _name As String

    Public Sub New(ByVal name As String)
        _name = name
    End Sub

    Public Function GetName() As String
        Return _name
    End Function
End Class

''' <summary>
''' A sub-item of an entry shown by its name
''' </summary>
Public Class SummaryPanel
    Inherits Label

    Public Sub New(ByVal item As EntryItem)
        AutoSize = True
        Text = item.GetName()
    End Sub
End Class

''' <summary>
''' One logical disk of this machine and the disks it lies on
''' </summary>
Public Class OrderItem
    Public ReadOnly Disk_Name As String
    Public ReadOnly DiskCapacity As Double
    Public ReadOnly DiskPartitions As Integer
    Public ReadOnly DiskFreeSpace As Double
    Public ReadOnly DiskFile As String
    Public ReadOnly DiskCompression As Boolean
    Public ReadOnly DiskNumber As Integer
    Public ReadOnly LogicalDisk As String
    Private ReadOnly _physical As LotDetail()

    Public Sub New(ByVal drive As DriveInfo, ByVal hdds As ReadingSource())
        Disk_Name = If(drive.VolumeLabel <> "", drive.VolumeLabel, drive.Name)
        DiskCapacity = Math.Round(drive.TotalSize / 1073741824.0, 1)
        DiskFreeSpace = Math.Round(drive.AvailableFreeSpace / 1073741824.0, 1)
        DiskFile = drive.DriveFormat
        DiskCompression = (File.GetAttributes(drive.RootDirectory.FullName) And FileAttributes.Compressed) <> 0
        LogicalDisk = drive.Name
        Dim holders As ReadingSource() = hdds.Where(Function(h) h.VolumeInfo().Any(Function(v) v.Root() = drive.Name)).ToArray()
        DiskNumber = If(holders.Length > 0, holders(0).Number(), -1)
        _physical = holders.Select(Function(h) New LotDetail(h)).ToArray()
        DiskPartitions = _physical.Sum(Function(p) p.PartitionCount)
    End Sub

    Public Function PhysicalDisks() As LotDetail()
        Return _physical
    End Function

    ''' <summary>
    ''' A disk that a logical disk lies on
    ''' </summary>
    Public Class LotDetail
        Public ReadOnly Capacity As Double
        Public ReadOnly InterfaceType As String
        Public ReadOnly Model As String
        Public ReadOnly SerialNumber As String
        Public ReadOnly MediaType As RecordKind
        Public ReadOnly PartitionCount As Integer
        Public ReadOnly Status As String

        Public Sub New(ByVal disk As ReadingSource)
            Capacity = disk.TotalVolumes()
            InterfaceType = disk.InterfaceType()
            Model = disk.Model()
            SerialNumber = disk.SerialNumber()
            MediaType = disk.DiskType()
            PartitionCount = disk.VolumeInfo().Length
            Status = If(disk.IsHealthy(), "OK", "Pred Fail")
        End Sub
    End Class
End Class

''' <summary>
''' The machine and its user, read from the system
''' </summary>
Public Class UserSummary
    Private ReadOnly _adapter As NetworkInterface = NetworkInterface.GetAllNetworkInterfaces().
        FirstOrDefault(Function(n) n.OperationalStatus = OperationalStatus.Up AndAlso n.NetworkInterfaceType <> NetworkInterfaceType.Loopback)

    Public ReadOnly Property MachineName As String = Environment.MachineName
    Public ReadOnly Property HostName As String = System.Net.Dns.GetHostName()
    Public ReadOnly Property HostDomain As String = IPGlobalProperties.GetIPGlobalProperties().DomainName
    Public ReadOnly Property UserName As String = Environment.UserName
    Public ReadOnly Property AccountDomain As String = Environment.UserDomainName
    Public ReadOnly Property AccountName As String = Environment.UserName
    Public ReadOnly Property WindowsProduct As String = Environment.OSVersion.VersionString
    Public ReadOnly Property WindowsDir As String = Environment.GetFolderPath(Environment.SpecialFolder.Windows)
    Public ReadOnly Property SystemDir As String = Environment.SystemDirectory

    Public ReadOnly Property MachineIP As String
        Get
            If _adapter Is Nothing Then Return ""
            Return String.Join(", ", _adapter.GetIPProperties().UnicastAddresses.
                Where(Function(a) a.Address.AddressFamily = System.Net.Sockets.AddressFamily.InterNetwork).Select(Function(a) a.Address.ToString()))
        End Get
    End Property

    Public ReadOnly Property MachineMac As String
        Get
            If _adapter Is Nothing Then Return ""
            Return String.Join("-", _adapter.GetPhysicalAddress().GetAddressBytes().Select(Function(b) b.ToString("X2")))
        End Get
    End Property
End Class

''' <summary>
''' The processor, display and system volume, as far as the system tells them
''' </summary>
Public Class SystemSummary
    Public ReadOnly Property ProcessorName As String = Environment.GetEnvironmentVariable("PROCESSOR_IDENTIFIER")
    Public ReadOnly Property CoreCount As Integer = Environment.ProcessorCount
    Public ReadOnly Property ProcessorsCount As Integer = Environment.ProcessorCount
    Public ReadOnly Property ProcessorsSpeed As String = ""
    Public ReadOnly Property AdapterLabel As String = Screen.PrimaryScreen.DeviceName
    Public ReadOnly Property CurrentRefresh As String = ""
    Public ReadOnly Property CurrentResolution As String = Screen.PrimaryScreen.Bounds.Width & "x" & Screen.PrimaryScreen.Bounds.Height
    Public ReadOnly Property FileSystem As String = New DriveInfo(Path.GetPathRoot(Environment.SystemDirectory & Path.DirectorySeparatorChar)).DriveFormat
    Public ReadOnly Property DriverName As String = ""
End Class
