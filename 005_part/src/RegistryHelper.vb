Imports Microsoft.Win32

''' <summary>
''' Reads, writes and deletes registry values and keys for the tweaks
''' </summary>
Public Class RegistryHelper
    ''' <summary>
    ''' Reads a DWORD as a flag: non-zero means True, or False when nonZeroIsTrue is False
    ''' </summary>
    Public Shared Function GetBoolean(ByVal hive As RegistryKey, ByVal key As String, ByVal name As String, ByVal defaultValue As Integer, ByVal nonZeroIsTrue As Boolean) As Boolean
        Return (Convert.ToInt32(GetValue(hive, key, name, defaultValue)) <> 0) = nonZeroIsTrue
    End Function

    ''' <summary>
    ''' Reads a value as it is stored, or the default when the key or value is absent; an empty name reads the key's default value
    ''' </summary>
    Public Shared Function GetValue(ByVal hive As RegistryKey, ByVal key As String, ByVal name As String, ByVal defaultValue As Object) As Object
        Using regKey As RegistryKey = hive.OpenSubKey(key)
            If regKey Is Nothing Then Return defaultValue
            Return regKey.GetValue(name, defaultValue)
        End Using
    End Function

    ''' <summary>
    ''' Writes a value of the given kind, creating the key
    ''' </summary>
    Public Shared Sub SetValue(ByVal hive As RegistryKey, ByVal key As String, ByVal name As String, ByVal value As Object, ByVal kind As RegistryValueKind)
        If kind = RegistryValueKind.String Then value = Convert.ToString(value)
        Using regKey As RegistryKey = hive.CreateSubKey(key)
            regKey.SetValue(name, value, kind)
        End Using
    End Sub

    ''' <summary>
    ''' Deletes a key with all its subkeys
    ''' </summary>
    Public Shared Sub DeleteKey(ByVal hive As RegistryKey, ByVal key As String)
        hive.DeleteSubKeyTree(key, False)
    End Sub

    ''' <summary>
    ''' Deletes a subkey of a key with all its subkeys
    ''' </summary>
    Public Shared Sub DeleteSubKey(ByVal hive As RegistryKey, ByVal parentKey As String, ByVal subKey As String)
        Using regKey As RegistryKey = hive.OpenSubKey(parentKey, True)
            If regKey IsNot Nothing Then regKey.DeleteSubKeyTree(subKey, False)
        End Using
    End Sub

    ''' <summary>
    ''' Deletes a value
    ''' </summary>
    Public Shared Sub DeleteValue(ByVal hive As RegistryKey, ByVal key As String, ByVal name As String)
        Using regKey As RegistryKey = hive.OpenSubKey(key, True)
            If regKey IsNot Nothing Then regKey.DeleteValue(name, False)
        End Using
    End Sub

    ''' <summary>
    ''' Runs a command line and waits for it to end
    ''' </summary>
    Public Shared Sub RunCommand(ByVal commandLine As String)
        Shell(commandLine, AppWinStyle.Hide, True)
    End Sub

    ''' <summary>
    ''' Deletes a key of HKEY_CLASSES_ROOT with all its subkeys
    ''' </summary>
    Public Shared Sub DeleteKey(ByVal key As String)
        DeleteKey(Registry.ClassesRoot, key)
    End Sub
End Class
