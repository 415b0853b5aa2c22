Imports Microsoft.Win32

''' <summary>
''' The icons of the desktop's shell items (HKCR\CLSID\{item}\DefaultIcon) for ShortcutsPage: lists them, sets a new
''' icon location, and keeps the first location as a backup (value IconBackup in the same key) until it is reverted
''' </summary>
Public Module ShortcutStore

    ''' <summary>
    ''' Computer, Recycle Bin, Network, the user's files, Control Panel
    ''' </summary>
    Private ReadOnly ShellItems As String() = {"{20D04FE0-3AEA-1069-A2D8-08002B30309D}", "{645FF040-5081-101B-9F08-00AA002F954E}", "{F02C1A0D-BE21-4350-88B0-7367FC96EF3C}", "{59031a47-3f72-44a7-89c5-5595fe6b30ee}", "{5399E694-6CE5-4D6C-8FCE-1D8870FDCBA0}"}

    Private Const BackupName As String = "IconBackup"

    ''' <summary>
    ''' Fills the list: key, name, icon location, section (the DefaultIcon key under HKCR), backup location
    ''' </summary>
    Public Sub Fill(ByVal list As ListView, ByVal images As ImageList)
        list.Items.Clear()
        For Each item As String In ShellItems
            Dim section As String = "CLSID\" & item & "\DefaultIcon"
            Using iconKey As RegistryKey = Registry.ClassesRoot.OpenSubKey(section)
                If iconKey Is Nothing Then Continue For
                Dim location As String = CStr(iconKey.GetValue("", "", RegistryValueOptions.DoNotExpandEnvironmentNames))
                Dim name As String = CStr(Registry.ClassesRoot.OpenSubKey("CLSID\" & item).GetValue("", item))
                Dim row As New ListViewItem(New String() {item, name, location, section, CStr(iconKey.GetValue(BackupName, ""))})
                Try
                    Dim parts As String() = IconExtractor.ParseIconLocation(Environment.ExpandEnvironmentVariables(location))
                    Dim icon As Icon = IconExtractor.LoadIcon(parts(0), CInt(parts(1)))
                    If icon IsNot Nothing Then
                        images.Images.Add(icon)
                        row.ImageIndex = images.Images.Count - 1
                    End If
                Catch ex As Exception
                    ErrorLogger.IgnoreError(ex)
                End Try
                list.Items.Add(row)
            End Using
        Next
    End Sub

    ''' <summary>
    ''' Keeps the current location as the backup, unless one is kept already
    ''' </summary>
    Public Function BackupIcon(ByVal section As String, ByVal location As String) As Boolean
        Try
            Using iconKey As RegistryKey = Registry.ClassesRoot.CreateSubKey(section)
                If CStr(iconKey.GetValue(BackupName, "")) = "" Then iconKey.SetValue(BackupName, location, RegistryValueKind.ExpandString)
            End Using
            Return True
        Catch ex As Exception
            ErrorLogger.LogToEventLog(ex)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Writes a new icon location ("file,index")
    ''' </summary>
    Public Sub SetIcon(ByVal section As String, ByVal location As String)
        Using iconKey As RegistryKey = Registry.ClassesRoot.CreateSubKey(section)
            iconKey.SetValue("", location, RegistryValueKind.ExpandString)
        End Using
    End Sub

    ''' <summary>
    ''' Drops the backup once the original location is back
    ''' </summary>
    Public Sub RemoveBackup(ByVal section As String)
        Using iconKey As RegistryKey = Registry.ClassesRoot.OpenSubKey(section, True)
            If iconKey IsNot Nothing Then iconKey.DeleteValue(BackupName, False)
        End Using
    End Sub

End Module
