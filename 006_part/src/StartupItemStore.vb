Imports Microsoft.Win32
Imports System.IO

''' <summary>
''' The places Windows starts programs from: the Run and RunOnce keys of HKCU and HKLM and the user's and the common
''' Startup folder. A disabled entry is kept in a sibling of its place (key "RunDisabled", folder "Startup Disabled"),
''' from where enabling puts it back.
''' </summary>
''' <remarks>
''' Each entry is a ListViewItem: 0 name, 1 place (key or folder), 2 location (global or the user name),
''' 3 command, 4 state text, 5 the file it starts; Checked = enabled.
''' </remarks>
Public Class StartupItemStore
    Private Const RunKeys As String = "Software\Microsoft\Windows\CurrentVersion\"
    Private Const DisabledSuffix As String = "Disabled"

    Public ReadOnly execCollection As New List(Of ListViewItem)
    Public ReadOnly iconCollection As New List(Of Icon)

    ''' <summary>
    ''' Reads every startup entry, enabled and disabled, with the icon of the file it starts
    ''' </summary>
    Public Sub LoadAutorun()
        execCollection.Clear()
        iconCollection.Clear()
        For Each root As RegistryKey In New RegistryKey() {Registry.CurrentUser, Registry.LocalMachine}
            For Each keyName As String In New String() {"Run", "RunOnce"}
                LoadKey(root, RunKeys & keyName, True)
                LoadKey(root, RunKeys & keyName & DisabledSuffix, False)
            Next
        Next
        For Each folder As String In StartupFolders()
            LoadFolder(folder, folder, True)
            LoadFolder(folder, folder & " " & DisabledSuffix, False)
        Next
        For Each item As ListViewItem In execCollection
            Dim icon As Icon = Nothing
            Try
                icon = IconExtractor.GetFileIcon(item.SubItems(5).Text, IconExtractor.IconSize.Small, "")
            Catch ex As Exception
                ErrorLogger.IgnoreError(ex)
            End Try
            iconCollection.Add(icon)
        Next
    End Sub

    ''' <summary>
    ''' Removes the entry from its place
    ''' </summary>
    Public Sub DeleteAutorun(ByVal item As ListViewItem)
        Dim place As String = CurrentPlace(item)
        If IsKey(item) Then
            Using key As RegistryKey = OpenKey(place)
                key.DeleteValue(item.SubItems(0).Text)
            End Using
        Else
            File.Delete(Path.Combine(place, item.SubItems(0).Text))
        End If
        execCollection.Remove(item)
    End Sub

    ''' <summary>
    ''' Enables the entry (moves it back to its place) or disables it (moves it to the sibling place)
    ''' </summary>
    Public Sub ChangeStateAutorun(ByVal item As ListViewItem, ByVal isItemOn As Boolean)
        If item.Checked = isItemOn Then
            Return
        End If
        Dim source As String = CurrentPlace(item)
        Dim target As String = item.SubItems(1).Text
        If Not isItemOn Then
            target &= If(IsKey(item), DisabledSuffix, " " & DisabledSuffix)
        End If
        If IsKey(item) Then
            Using fromKey As RegistryKey = OpenKey(source), toKey As RegistryKey = OpenKey(target)
                toKey.SetValue(item.SubItems(0).Text, fromKey.GetValue(item.SubItems(0).Text, "", RegistryValueOptions.DoNotExpandEnvironmentNames), fromKey.GetValueKind(item.SubItems(0).Text))
                fromKey.DeleteValue(item.SubItems(0).Text)
            End Using
        Else
            Directory.CreateDirectory(target)
            File.Move(Path.Combine(source, item.SubItems(0).Text), Path.Combine(target, item.SubItems(0).Text))
        End If
        item.Checked = isItemOn
        item.SubItems(4).Text = StateText(isItemOn)
    End Sub

    Private Sub LoadKey(ByVal root As RegistryKey, ByVal keyName As String, ByVal enabled As Boolean)
        Using key As RegistryKey = root.OpenSubKey(keyName)
            If key Is Nothing Then
                Return
            End If
            Dim place As String = root.Name & "\" & keyName
            If Not enabled Then
                place = place.Substring(0, place.Length - DisabledSuffix.Length)
            End If
            For Each name As String In key.GetValueNames()
                Dim command As String = CStr(key.GetValue(name, ""))
                AddEntry(name, place, root Is Registry.LocalMachine, command, CommandTarget(command), enabled)
            Next
        End Using
    End Sub

    Private Sub LoadFolder(ByVal place As String, ByVal folder As String, ByVal enabled As Boolean)
        If Not Directory.Exists(folder) Then
            Return
        End If
        For Each file As String In Directory.GetFiles(folder)
            If Path.GetFileName(file).ToLower() = "desktop.ini" Then
                Continue For
            End If
            AddEntry(Path.GetFileName(file), place, place = CommonStartupFolder(), file, file, enabled)
        Next
    End Sub

    Private Sub AddEntry(ByVal name As String, ByVal place As String, ByVal isGlobal As Boolean, ByVal command As String, ByVal target As String, ByVal enabled As Boolean)
        Dim location As String = If(isGlobal, Localizator.SG.Tr("Global", 1034), Environment.UserName)
        Dim item As New ListViewItem(New String() {name, place, location, command, StateText(enabled), target})
        item.Checked = enabled
        execCollection.Add(item)
    End Sub

    Private Shared Function StateText(ByVal enabled As Boolean) As String
        Return If(enabled, Localizator.SG.Tr("Enabled", 1034), "")
    End Function

    ''' <summary>
    ''' The file a command line starts: the quoted part, the whole line when it names a file, else its first word
    ''' </summary>
    Private Shared Function CommandTarget(ByVal command As String) As String
        command = Environment.ExpandEnvironmentVariables(command).Trim()
        If command.StartsWith("""") AndAlso command.IndexOf(""""c, 1) > 0 Then
            Return command.Substring(1, command.IndexOf(""""c, 1) - 1)
        End If
        If File.Exists(command) OrElse command.IndexOf(" "c) < 0 Then
            Return command
        End If
        Return command.Substring(0, command.IndexOf(" "c))
    End Function

    Private Shared Function IsKey(ByVal item As ListViewItem) As Boolean
        Return item.SubItems(1).Text.StartsWith("HKEY_")
    End Function

    Private Shared Function CurrentPlace(ByVal item As ListViewItem) As String
        If item.Checked Then
            Return item.SubItems(1).Text
        End If
        Return item.SubItems(1).Text & If(IsKey(item), DisabledSuffix, " " & DisabledSuffix)
    End Function

    Private Shared Function OpenKey(ByVal place As String) As RegistryKey
        Dim root As RegistryKey = If(place.StartsWith(Registry.LocalMachine.Name), Registry.LocalMachine, Registry.CurrentUser)
        Return root.CreateSubKey(place.Substring(root.Name.Length + 1))
    End Function

    ''' <summary>
    ''' The user's and the common Startup folder (under the application-data folders where the system names none)
    ''' </summary>
    Private Shared Function StartupFolders() As String()
        Return New String() {StartupFolder(Environment.SpecialFolder.Startup, Environment.SpecialFolder.ApplicationData), CommonStartupFolder()}
    End Function

    Private Shared Function CommonStartupFolder() As String
        Return StartupFolder(Environment.SpecialFolder.CommonStartup, Environment.SpecialFolder.CommonApplicationData)
    End Function

    Private Shared Function StartupFolder(ByVal startup As Environment.SpecialFolder, ByVal applicationData As Environment.SpecialFolder) As String
        Dim folder As String = Environment.GetFolderPath(startup)
        If folder = "" Then
            folder = Path.Combine(Environment.GetFolderPath(applicationData), "Microsoft", "Windows", "Start Menu", "Programs", "Startup")
        End If
        Return folder
    End Function
End Class
