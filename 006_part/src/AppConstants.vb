Imports System.ServiceProcess
Imports Microsoft.Win32

''' <summary>
''' Service actions of the services page and the names of the WMI device class
''' </summary>
Public Class AppConstants
    Private Const ServicesKey As String = "SYSTEM\CurrentControlSet\Services\"

    ''' <summary>
    ''' The services page's mode (Basic or Advanced)
    ''' </summary>
    Public Shared ProcessWorkClass As String = "$Defaultation$"

    ''' <summary>
    ''' Device part of the WMI disk-drive class name
    ''' </summary>
    Public Const D_DEV As String = "DiskDrive"

    Public Enum ServiceAction
        Start
        [Stop]
        ChangeStartType
        Delete
    End Enum

    Public Enum ServiceScope
        None
        Automatic
        Manual
        Disabled
    End Enum

    ''' <summary>
    ''' Starts, stops, deletes a service or sets its start type (the Start value: 2 automatic, 3 manual, 4 disabled)
    ''' </summary>
    ''' <param name="workClass">The page's mode</param>
    ''' <param name="serviceName">Service name or display name</param>
    ''' <returns>The success text (id 1752), or what went wrong</returns>
    Public Shared Function RunServiceAction(ByVal workClass As String, ByVal serviceName As String, ByVal action As ServiceAction, ByVal scope As ServiceScope) As String
        Try
            Using service As New ServiceController(serviceName)
                Select Case action
                    Case ServiceAction.Start
                        service.Start()
                    Case ServiceAction.Stop
                        service.Stop()
                    Case ServiceAction.ChangeStartType
                        Using key As RegistryKey = Registry.LocalMachine.OpenSubKey(ServicesKey & service.ServiceName, True)
                            key.SetValue("Start", CInt(scope) + 1, RegistryValueKind.DWord)
                        End Using
                    Case ServiceAction.Delete
                        Registry.LocalMachine.DeleteSubKeyTree(ServicesKey & service.ServiceName)
                End Select
            End Using
            Return Localizator.SG.Tr("$TweaksMustbeAdmin$", 1752)
        Catch ex As Exception
            Return ex.Message
        End Try
    End Function
End Class
