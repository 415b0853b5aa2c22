' Reads and writes six string values under HKEY_LOCAL_MACHINE and loads an icon image from the
' path held in one of them. ReadOemInfo fills all seven Out arguments, WriteOemInfo stores six
' strings and then signals the shell, and ApplyChanges runs a single command through
' RegistryHelper.RunCommand. No state is kept in the class, so every call goes straight to the
' registry.
Imports System.Runtime.InteropServices

Public Class OemInfoSettings
    Public Sub ReadOemInfo(<Out()> ByRef uninst As String, <Out()> ByRef uninstarg As String, <Out()> ByRef instpath As String, _
                     <Out()> ByRef instdir As String, <Out()> ByRef manufact As String, <Out()> ByRef supurl As String, _
                     <Out()> ByRef icon As Image)

        ' DirectCast to String lets a Nothing result stay Nothing, but a stored value of any other
        ' type throws InvalidCastException.
        uninst = DirectCast(RegistryHelper.GetValue(Microsoft.Win32.Registry.LocalMachine, StringLookup.a("", 5), StringLookup.a("", 2), Nothing), String)
        uninstarg = DirectCast(RegistryHelper.GetValue(Microsoft.Win32.Registry.LocalMachine, StringLookup.a("", 5), StringLookup.a("", 6), Nothing), String)
        instpath = DirectCast(RegistryHelper.GetValue(Microsoft.Win32.Registry.LocalMachine, StringLookup.a("", 4), StringLookup.a("", 8), Nothing), String)
        instdir = DirectCast(RegistryHelper.GetValue(Microsoft.Win32.Registry.LocalMachine, StringLookup.a("", 0), StringLookup.a("", 0), Nothing), String)
        manufact = DirectCast(RegistryHelper.GetValue(Microsoft.Win32.Registry.LocalMachine, StringLookup.a("", 3), StringLookup.a("", 7), Nothing), String)
        supurl = DirectCast(RegistryHelper.GetValue(Microsoft.Win32.Registry.LocalMachine, StringLookup.a("", 0), StringLookup.a("", 4), Nothing), String)

        ' Reset first so icon is Nothing whenever instpath is empty or the image load fails with
        ' ArgumentException.
        icon = Nothing
        Try
            ' An ArgumentException from Image.FromFile is ignored, leaving icon as Nothing; any
            ' other exception is written to the event log and rethrown by the bare Throw, so
            ' callers still see it, with the six strings already assigned.
            If Not String.IsNullOrEmpty(instpath) Then icon = Image.FromFile(instpath)
        Catch ex As System.ArgumentException

        Catch ex As Exception
            ErrorLogger.LogToEventLog(ex)
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' Writes each argument as a String value, then calls ShellNotifier.NotifyAssociationChanged
    ''' once after all six writes have been made.
    ''' </summary>
    Public Sub WriteOemInfo(ByVal uninst As String, ByVal uninstarg As String, ByVal instpath As String, _
                      ByVal instdir As String, ByVal manufact As String, ByVal supurl As String)
        RegistryHelper.SetValue(Microsoft.Win32.Registry.LocalMachine, StringLookup.a("", 0), StringLookup.a("", 0), uninst, Microsoft.Win32.RegistryValueKind.String)
        RegistryHelper.SetValue(Microsoft.Win32.Registry.LocalMachine, StringLookup.a("", 0), StringLookup.a("", 2), uninstarg, Microsoft.Win32.RegistryValueKind.String)
        RegistryHelper.SetValue(Microsoft.Win32.Registry.LocalMachine, StringLookup.a("", 4), StringLookup.a("", 7), instpath, Microsoft.Win32.RegistryValueKind.String)
        RegistryHelper.SetValue(Microsoft.Win32.Registry.LocalMachine, StringLookup.a("", 8), StringLookup.a("", 7), instdir, Microsoft.Win32.RegistryValueKind.String)
        RegistryHelper.SetValue(Microsoft.Win32.Registry.LocalMachine, StringLookup.a("", 0), StringLookup.a("", 5), manufact, Microsoft.Win32.RegistryValueKind.String)
        RegistryHelper.SetValue(Microsoft.Win32.Registry.LocalMachine, StringLookup.a("", 7), StringLookup.a("", 1), supurl, Microsoft.Win32.RegistryValueKind.String)

        ShellNotifier.NotifyAssociationChanged()
    End Sub
    Public Sub ApplyChanges()
        RegistryHelper.RunCommand(StringLookup.a("", 7))
    End Sub
End Class
