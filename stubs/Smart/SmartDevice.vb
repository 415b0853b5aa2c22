''' <summary>
''' Stand-in for the disks' SMART interface (the ATA IDENTIFY, SMART READ DATA and READ THRESHOLDS requests sent to
''' \\.\PhysicalDriveN, and the drive's temperature sensors), which these machines lack. Each disk is one text file
''' (disk*.txt, in name order) in a folder; the file is read anew on every request, so an edited file is a new reading.
''' Lines: model=, serial=, firmware=, interface=, rotation= (0: solid state), sectorsize=, volume= (a volume's root on
''' this disk, repeatable), sensor=celsius;lowest;highest (repeatable), attribute=id;name;value;worst;threshold;raw
''' (repeatable). A disk without attribute lines answers as one whose SMART is off.
''' </summary>
Public Class SmartDevice

    Private ReadOnly _file As String

    Private Sub New(ByVal file As String)
        _file = file
    End Sub

    ''' <summary>
    ''' The disks found in the folder, in name order; none when the folder is missing
    ''' </summary>
    Public Shared Function Open(ByVal folder As String) As SmartDevice()
        If String.IsNullOrEmpty(folder) OrElse Not IO.Directory.Exists(folder) Then Return New SmartDevice() {}
        Dim files As String() = IO.Directory.GetFiles(folder, "disk*.txt")
        Array.Sort(files, StringComparer.Ordinal)
        Return files.Select(Function(f) New SmartDevice(f)).ToArray()
    End Function

    ''' <summary>
    ''' The IDENTIFY answer: model, serial, firmware, interface, rotation, sectorsize ("" where the disk gives none)
    ''' </summary>
    Public Function Identify(ByVal field As String) As String
        Dim values As String() = Lines(field)
        Return If(values.Length > 0, values(0), "")
    End Function

    ''' <summary>
    ''' The roots of the volumes on this disk
    ''' </summary>
    Public Function Volumes() As String()
        Return Lines("volume")
    End Function

    ''' <summary>
    ''' The attribute table with the thresholds: per attribute id, name, value, worst, threshold and raw
    ''' </summary>
    Public Function ReadAttributes() As String()()
        Return Lines("attribute").Select(Function(l) l.Split(";"c)).ToArray()
    End Function

    ''' <summary>
    ''' The temperature sensors: per sensor the reading, the lowest and the highest operating temperature (°C)
    ''' </summary>
    Public Function ReadSensors() As Single()()
        Return Lines("sensor").Select(Function(l) l.Split(";"c).Select(Function(v) Single.Parse(v, Globalization.CultureInfo.InvariantCulture)).ToArray()).ToArray()
    End Function

    Private Function Lines(ByVal key As String) As String()
        Dim prefix As String = key & "="
        Return IO.File.ReadAllLines(_file).Where(Function(l) l.StartsWith(prefix, StringComparison.Ordinal)).
            Select(Function(l) l.Substring(prefix.Length).Trim()).ToArray()
    End Function
End Class
