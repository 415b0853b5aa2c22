Namespace HDDObserver.Implementation
    ''' <summary>
    ''' Reads the disks' SMART data through the SMART interface (here stubs/Smart's SmartDevice, over the folder the
    ''' setting "SmartDataFolder" names, by default SmartData next to the program): Init finds the disks, Refresh(i)
    ''' reads disk i, and IsSmartCorrect tells whether the disk last read gave valid SMART data
    ''' </summary>
    Public Class SmartReader
        Public Const DataFolderSetting As String = "SmartDataFolder"

        Private _devices As SmartDevice() = New SmartDevice() {}
        Private _disks As ReadingSource() = New ReadingSource() {}
        Private _current As Integer = -1

        Public Sub Init()
            _devices = SmartDevice.Open(RegistrySettings.Read(DataFolderSetting, IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "SmartData")))
            _disks = New ReadingSource(_devices.Length - 1) {}
            _current = -1
        End Sub

        Public ReadOnly Property HddCount As Integer
            Get
                Return _devices.Length
            End Get
        End Property

        Public Sub Refresh(ByVal index As Integer)
            _disks(index) = New ReadingSource(_devices(index), index)
            _current = index
        End Sub

        Public ReadOnly Property IsSmartCorrect As Boolean
            Get
                Return _current >= 0 AndAlso _disks(_current).HasValidSmart()
            End Get
        End Property

        ''' <summary>
        ''' Disk index as last read by Refresh
        ''' </summary>
        Public Function Disk(ByVal index As Integer) As ReadingSource
            Return _disks(index)
        End Function
    End Class
End Namespace
