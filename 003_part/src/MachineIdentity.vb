' Returns an identifier read once per process from the ProcessorId of the first Win32_Processor
' instance that WMI reports. MachineId fills _startPass on its first read and returns the same
' string afterwards. If the query throws or finds no instance, the fallback "PWD" is returned and
' cached instead.
Imports System.Management

Public Module MachineIdentity
    Private _startPass As String

    '''<summary>
    ''' Returns machine identifier
    '''</summary>
    Public ReadOnly Property MachineId() As String
        Get
            If _startPass Is Nothing Then
                _startPass = GenerateStartupPass()
            End If

            Return _startPass
        End Get
    End Property

    Private Function GenerateStartupPass() As String
        Dim ret As String = "PWD"
        Try
            Dim id As New Management.ManagementClass("Win32_processor")
            Dim ins As Management.ManagementObjectCollection = id.GetInstances()

            For Each mo As Management.ManagementBaseObject In ins
                ' A Nothing ProcessorId throws on ToString, so the Catch logs it and the fallback
                ' is kept.
                ret = mo.Properties("ProcessorId").Value.ToString()

                Exit For
            Next
        Catch err As Exception
            ErrorLogger.LogToEventLog(err)
        End Try

        Return ret
    End Function
End Module
