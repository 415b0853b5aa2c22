Imports System.Runtime.InteropServices

''' <summary>
''' What the program does with the Windows session once it has closed: restart Explorer, log off or restart Windows
''' </summary>
Public Class ExitService
    Private Const EWX_LOGOFF As UInteger = 0UI
    Private Const EWX_REBOOT As UInteger = 2UI
    Private Shared _mode As ExitMode = ExitMode.None

    <DllImport("user32.dll")> _
    Private Shared Function ExitWindowsEx(ByVal flags As UInteger, ByVal reason As UInteger) As Boolean
    End Function

    ''' <summary>
    ''' Chooses the action that runs when the application exits
    ''' </summary>
    Public Shared Sub SetMode(ByVal mode As ExitMode)
        If _mode = ExitMode.None Then AddHandler Application.ApplicationExit, AddressOf OnApplicationExit
        _mode = mode
    End Sub

    Private Shared Sub OnApplicationExit(ByVal sender As Object, ByVal e As EventArgs)
        Try
            Select Case _mode
                Case ExitMode.RestartExplorer
                    For Each explorer As Process In Process.GetProcessesByName("explorer")
                        explorer.Kill()
                    Next
                    Process.Start("explorer.exe")
                Case ExitMode.LogOff
                    ExitWindowsEx(EWX_LOGOFF, 0UI)
                Case ExitMode.Restart
                    ExitWindowsEx(EWX_REBOOT, 0UI)
            End Select
        Catch ex As Exception
            ErrorLogger.LogToEventLog(ex)
        End Try
    End Sub
End Class

Public Enum ExitMode
    None
    RestartExplorer
    LogOff
    Restart
End Enum
