Imports System.IO
Imports Microsoft.Win32
Imports DevExpress.XtraTreeList

''' <summary>
''' The shell jobs of SettingsPanel: the programs tree (program folders, HKCR application keys, HKCU startup values),
''' adding and deleting its entries, the cleaners and the two taskbar toggles
''' </summary>
Public Class ShellIntegration

    Private Const RunKey As String = "Software\Microsoft\Windows\CurrentVersion\Run"
    Private Const AdvancedKey As String = "Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced"
    Private ReadOnly Fields As String() = {"ProgramFriendlyName", "AppPath", "ProgramFolder", "ProgramKeyName", "ProgramKeyValueName", "ProgramKeySubKey"}

#Region " Programs tree "

    ''' <summary>
    ''' A group of the program folders found under the given roots
    ''' </summary>
    Public Sub AddProgramFolders(ByVal tree As TreeList, ByVal pathField As String, ByVal folderField As String, ByVal nameField As String, ByVal roots As String(), ByVal kind As Integer)
        Dim group As Nodes.TreeListNode = AddGroup(tree, nameField, kind)
        For Each root As String In roots.Distinct()
            Dim folder As String = Environment.ExpandEnvironmentVariables(root)
            If Not Directory.Exists(folder) Then Continue For
            For Each program As String In Directory.GetDirectories(folder)
                AddEntry(tree, group, Path.GetFileName(program), program, folder, "", "", "")
            Next
        Next
    End Sub

    ''' <summary>
    ''' A group of the applications registered under HKCR\Applications
    ''' </summary>
    Public Sub AddRegisteredApplications(ByVal tree As TreeList, ByVal keyName As String, ByVal caption As String, ByVal kind As Integer)
        Dim group As Nodes.TreeListNode = AddGroup(tree, caption, kind)
        Using apps As RegistryKey = Registry.ClassesRoot.OpenSubKey("Applications")
            If apps Is Nothing Then Return
            For Each name As String In apps.GetSubKeyNames()
                Dim command As String = CStr(Registry.GetValue("HKEY_CLASSES_ROOT\Applications\" & name & "\shell\open\command", "", ""))
                AddEntry(tree, group, name, command, "", "Applications\" & name, "", "HKEY_CLASSES_ROOT")
            Next
        End Using
    End Sub

    ''' <summary>
    ''' A group of the programs started with the user's session (HKCU Run values)
    ''' </summary>
    Public Sub AddStartupValues(ByVal tree As TreeList, ByVal caption As String, ByVal kind As Integer, ByVal images As ImageList)
        AddStartupValues(tree, RunKey, caption, kind, images)
    End Sub

    ''' <summary>
    ''' A group of the values of an HKCU key, each a program's command line
    ''' </summary>
    Public Sub AddStartupValues(ByVal tree As TreeList, ByVal key As String, ByVal caption As String, ByVal kind As Integer, ByVal images As ImageList)
        Dim group As Nodes.TreeListNode = AddGroup(tree, caption, kind)
        If key = "" Then key = RunKey
        Using values As RegistryKey = Registry.CurrentUser.OpenSubKey(key)
            If values Is Nothing Then Return
            For Each name As String In values.GetValueNames()
                AddEntry(tree, group, name, CStr(values.GetValue(name)), "", key, name, "HKEY_CURRENT_USER")
            Next
        End Using
    End Sub

    ''' <summary>
    ''' Deletes an entry's registration: a key under HKCR, or a startup value under HKCU
    ''' </summary>
    Public Sub DeleteRegistration(ByVal hive As RegistryKey, ByVal name As Object)
        If hive Is Registry.ClassesRoot Then
            hive.DeleteSubKeyTree(CStr(name), False)
        Else
            Using values As RegistryKey = hive.OpenSubKey(RunKey, True)
                If values IsNot Nothing Then values.DeleteValue(CStr(name), False)
            End Using
        End If
    End Sub

    Private Function AddGroup(ByVal tree As TreeList, ByVal caption As String, ByVal kind As Integer) As Nodes.TreeListNode
        For Each field As String In Fields
            If tree.Columns.ColumnByFieldName(field) Is Nothing Then
                Dim column As Columns.TreeListColumn = tree.Columns.Add()
                column.FieldName = field
            End If
        Next
        Dim group As Nodes.TreeListNode = tree.AppendNode(Nothing, CType(Nothing, Nodes.TreeListNode))
        group.SetValue("ProgramFriendlyName", caption)
        group.ImageIndex = kind
        Return group
    End Function

    Private Sub AddEntry(ByVal tree As TreeList, ByVal group As Nodes.TreeListNode, ByVal name As String, ByVal appPath As String, ByVal folder As String, ByVal keyName As String, ByVal valueName As String, ByVal hive As String)
        Dim node As Nodes.TreeListNode = tree.AppendNode(Nothing, group)
        Dim values As String() = {name, appPath, folder, keyName, valueName, hive}
        For i As Integer = 0 To Fields.Length - 1
            node.SetValue(Fields(i), values(i))
        Next
    End Sub

#End Region

#Region " Entries "

    ''' <summary>
    ''' Adds a program to the user's startup values (name, caption, command, arguments); True when written
    ''' </summary>
    Public Function AddStartupEntry(ByVal name As String, ByVal caption As String, ByVal command As String, ByVal arguments As String) As Boolean
        Try
            Using values As RegistryKey = Registry.CurrentUser.CreateSubKey(RunKey)
                values.SetValue(If(name = "", caption, name), (command & " " & arguments).Trim())
            End Using
            Return True
        Catch ex As Exception
            ErrorLogger.LogToEventLog(ex)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Adds a program by name to the user's startup values
    ''' </summary>
    Public Function AddStartupEntry(ByVal name As String) As Boolean
        Return AddStartupEntry(name, name, name, "")
    End Function

    ''' <summary>
    ''' Adds this program to the user's startup values
    ''' </summary>
    Public Function AddStartupEntry() As Boolean
        Return AddStartupEntry(Path.GetFileNameWithoutExtension(Application.ExecutablePath), "", Application.ExecutablePath, "")
    End Function

    ''' <summary>
    ''' Whether a program is among the user's startup values (this program when no name is given); setting it adds or removes this program
    ''' </summary>
    Public Property IsInStartup(Optional ByVal name As String = Nothing) As Boolean
        Get
            If name Is Nothing Then name = Path.GetFileNameWithoutExtension(Application.ExecutablePath)
            Return Registry.GetValue("HKEY_CURRENT_USER\" & RunKey, name, Nothing) IsNot Nothing
        End Get
        Set(ByVal value As Boolean)
            If value Then
                AddStartupEntry()
            Else
                DeleteRegistration(Registry.CurrentUser, If(name, Path.GetFileNameWithoutExtension(Application.ExecutablePath)))
            End If
        End Set
    End Property

    ''' <summary>
    ''' Whether the taskbar is locked (Explorer's TaskbarSizeMove = 0)
    ''' </summary>
    Public Property IsTaskbarLocked As Boolean
        Get
            Return CInt(Registry.GetValue("HKEY_CURRENT_USER\" & AdvancedKey, "TaskbarSizeMove", 1)) = 0
        End Get
        Set(ByVal value As Boolean)
            Registry.CurrentUser.CreateSubKey(AdvancedKey).SetValue("TaskbarSizeMove", If(value, 0, 1), RegistryValueKind.DWord)
        End Set
    End Property

#End Region

#Region " Cleaners "

    ''' <summary>
    ''' Empties the user's temporary folder (%TEMP%)
    ''' </summary>
    Public Sub CleanUserTemp()
        Clean(Environment.GetEnvironmentVariable("TEMP"))
    End Sub

    ''' <summary>
    ''' Deletes the registration of an entry without a key name: it has none, so the caller only takes it off the tree
    ''' </summary>
    Public Sub DeleteUnregisteredEntry(ByVal keyName As Object)
    End Sub

    ''' <summary>
    ''' Empties the recycle bin of the system drive
    ''' </summary>
    Public Sub CleanRecycleBin()
        Clean(Environment.ExpandEnvironmentVariables("%SystemDrive%\$Recycle.Bin"))
    End Sub

    ''' <summary>
    ''' Empties Windows' temporary folder
    ''' </summary>
    Public Sub CleanWindowsTemp()
        Clean(Environment.ExpandEnvironmentVariables("%windir%\Temp"))
    End Sub

    ''' <summary>
    ''' Empties the browser history
    ''' </summary>
    Public Sub CleanHistory()
        Clean(Environment.GetFolderPath(Environment.SpecialFolder.History))
    End Sub

    ''' <summary>
    ''' Empties the browser cache
    ''' </summary>
    Public Sub CleanInternetCache()
        Clean(Environment.GetFolderPath(Environment.SpecialFolder.InternetCache))
    End Sub

    ''' <summary>
    ''' Empties the list of recently opened files
    ''' </summary>
    Public Sub CleanRecentFiles()
        Clean(Environment.GetFolderPath(Environment.SpecialFolder.Recent))
    End Sub

    ''' <summary>
    ''' Clears a folder that exists; folders this machine does not have are skipped
    ''' </summary>
    Private Sub Clean(ByVal folder As String)
        If String.IsNullOrEmpty(folder) OrElse folder.Contains("%") OrElse Not Directory.Exists(folder) Then Return
        Try
            DirectoryCleaner.ClearDirectory(folder)
        Catch ex As Exception
            ErrorLogger.LogToEventLog(ex)
        End Try
    End Sub

#End Region

End Class
