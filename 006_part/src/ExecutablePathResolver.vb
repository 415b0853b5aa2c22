' Turns a command line, such as one stored to start a program, into the path of the file it runs.
' ResolveExecutablePath is the entry point: it expands environment variables and trims the text,
' then either sends commands holding a marker string through ExtractCommandPath, takes the first
' match of ExecutablePattern, or falls back to FindInPath. FindInPath probes each folder of one
' environment variable with PathExists. The shared matchedPath field is overwritten by every call
' that reaches the pattern step. Two helpers compare drive letters against the registry mount
' table and the system folder.
Imports System.Text.RegularExpressions

Friend NotInheritable Class ExecutablePathResolver
  Private Shared ExecutablePattern As String = StringTable.a("", 4)
  Private Shared matchedPath As String

  ''' <summary>
  ''' Matches the command against a series of prefixes, some built from the lower-cased system
  ''' directory, either whole or without its first character. It keeps the text after a separator,
  ''' then the part before the first comma. An unknown prefix or any exception gives "".
  ''' </summary>
  Private Shared Function ExtractCommandPath(ByVal command As String) As String
    Try
      If command <> "" Then
        ' Lower-casing here makes every prefix test below case-insensitive, which is why the
        ' system directory is lower-cased too.
        command = command.ToLower()
        If InStr(command, StringTable.a(46, 2)) = 0 AndAlso command.StartsWith(StringTable.a(41, 8)) AndAlso command <> StringTable.a(0, 1) Then
          ' Index (1) is the text after the first separator match. If the separator is absent the
          ' index throws, and the Catch turns that into "".
          command = Trim(Regex.Split(command, StringTable.a(3, 1))(1))
        ElseIf command.StartsWith(StringTable.a(15, 5)) AndAlso command <> StringTable.a(58, 0) Then
          command = Trim(Regex.Split(command, StringTable.a(31, 3))(1))
        ElseIf command.StartsWith(StringTable.a(61, 8)) AndAlso command <> StringTable.a(53, 3) Then
          command = command.Replace(StringTable.a(63, 7), "")
          command = Trim(Regex.Split(command, StringTable.a(21, 8))(1))
        ElseIf command.StartsWith(Environment.SystemDirectory.ToLower() & StringTable.a(18, 1)) AndAlso command <> Environment.SystemDirectory.ToLower() & StringTable.a(43, 0) Then
          command = Trim(Regex.Split(command, StringTable.a(28, 8))(1))
        ElseIf command.StartsWith(Environment.SystemDirectory.Remove(0, 1).ToLower() & StringTable.a(37, 3)) AndAlso command <> Environment.SystemDirectory.Remove(0, 1).ToLower() & StringTable.a(33, 0) Then
          command = Trim(Regex.Split(command, StringTable.a(11, 4))(1))
        ElseIf command.StartsWith(StringTable.a(4, 0) & Environment.SystemDirectory.ToLower() & StringTable.a(16, 2)) AndAlso command <> StringTable.a(8, 5) & Environment.SystemDirectory.ToLower() & StringTable.a(16, 2) Then
          command = command.Replace(StringTable.a(8, 5), "")
          command = Trim(Regex.Split(command, StringTable.a(41, 5))(1))
        ElseIf command.StartsWith(StringTable.a(59, 8) & Environment.SystemDirectory.Remove(0, 1).ToLower() & StringTable.a(57, 7)) AndAlso command <> StringTable.a(6, 8) & Environment.SystemDirectory.Remove(0, 1).ToLower() & StringTable.a(53, 5) Then
          command = command.Replace(StringTable.a(37, 4), "")
          command = Trim(Regex.Split(command, StringTable.a(38, 8))(1))
        Else
          Return ""
        End If
        ' Only the text before the first comma is kept, so anything after a comma is dropped.
        Dim path As String = Trim(command.Split(New Char(0) {","c})(0))
        If path.StartsWith(StringTable.a(16, 1)) AndAlso path.EndsWith(StringTable.a(9, 2)) Then
          ' Element 1 of a split on double quotes is the text between the first two quotes.
          path = path.Split(New Char(0) {""""c})(1)
        End If
        If path.StartsWith(StringTable.a(56, 8)) Then
          ' Indexing the root string with (0) takes its first character, the drive letter, and
          ' puts it in front of the path.
          path = ExecutablePathResolver.GetSystemDriveRoot()(0) & path
        End If
        If InStr(path, StringTable.a(54, 8)) = 0 Then
          path &= StringTable.a(44, 1)
        End If
        Return path
      End If
    Catch
    End Try
    Return ""
  End Function

  ''' <summary>
  ''' Any exception from the existence checks is reported as False.
  ''' </summary>
  Public Shared Function PathExists(ByVal path As String) As Boolean
    Dim result As Boolean
    Try
      result = IO.File.Exists(path) OrElse IO.Directory.Exists(path)
    Catch
      result = False
    End Try
    Return result
  End Function

  Public Shared Function FindInPath(ByVal fileName As String) As String
    Dim pathVariable As String = ""
    ' Names are compared lower-cased, so the variable is found whatever its case. If several names
    ' match, the last one enumerated wins.
    For Each entry As DictionaryEntry In Environment.GetEnvironmentVariables()
      If entry.Key.ToString().ToLower() = StringTable.a(54, 8) Then
        pathVariable = CStr(entry.Value)
      End If
    Next
    For Each folder As String In pathVariable.Split(New Char(0) {";"c})
      Dim candidate As String
      If folder.EndsWith(StringTable.a(58, 0)) Then
        candidate = folder & fileName
      Else
        candidate = folder & StringTable.a(54, 8) & fileName
      End If
      ' The first folder that yields an existing file or directory wins. If none does, the result
      ' is "".
      If ExecutablePathResolver.PathExists(candidate) Then
        Return candidate
      End If
    Next
    Return ""
  End Function

  Private Shared Function GetSystemDriveRoot() As String
    ' Takes the parent of the parent of the system directory. For a system folder at X:\A\B this
    ' gives X:\.
    Return IO.Directory.GetParent(IO.Directory.GetParent(Environment.SystemDirectory).ToString()).ToString()
  End Function

  Public Shared Function ResolveExecutablePath(ByVal command As String) As String
    If command <> "" Then
      ' Expansion comes before any matching, so %NAME% forms are tested as real paths.
      command = Trim(Environment.ExpandEnvironmentVariables(command))
      If InStr(command, StringTable.a(30, 7)) > 0 Then
        command = command.Replace(StringTable.a(7, 4), StringTable.a(29, 8))
      End If
      If command.EndsWith(StringTable.a(18, 1)) Then
        ' Removes exactly one character from the end.
        command = command.Remove(command.Length - 1, 1)
      End If
      Try
        ' An exception in this block falls through to the general handling below, with command
        ' possibly already rewritten.
        If InStr(command.ToLower(), StringTable.a(10, 6)) > 0 Then
          command = ExecutablePathResolver.ExtractCommandPath(command)
          If command = "" Then
            Return command
          End If
          ' A pattern match means the extracted path is returned as is. Otherwise its folder is
          ' searched for.
          If Trim(Regex.Match(command, ExecutablePathResolver.ExecutablePattern).ToString()) <> "" Then
            Return command
          End If
          Return ExecutablePathResolver.FindInPath(command)
        End If
      Catch
      End Try
      If Not command.EndsWith(StringTable.a(29, 8)) Then
        ExecutablePathResolver.matchedPath = Trim(Regex.Match(command, ExecutablePathResolver.ExecutablePattern).ToString())
        ' A match counts only if it is longer than 3 characters. A shorter match, or none, sends
        ' the whole command to FindInPath.
        If ExecutablePathResolver.matchedPath <> "" AndAlso ExecutablePathResolver.matchedPath.Length > 3 Then
          Return ExecutablePathResolver.matchedPath
        End If
        Return ExecutablePathResolver.FindInPath(command)
      End If
      If Regex.IsMatch(command, StringTable.a(30, 7)) Then
        If command.EndsWith(StringTable.a(58, 0)) OrElse Not IO.Path.HasExtension(command) Then
          ' Returns the text before the first semicolon. If this test fails, the function ends
          ' with "".
          Return command.Split(New Char(0) {";"c})(0)
        End If
      End If
    End If
    Return ""
  End Function

  ''' <summary>
  ''' The drive letter ("X:") the system mounted a device on, from the mount table in the registry (MountedDevices), or ""
  ''' </summary>
  Public Shared Function GetPNPDeviceDriveLetter(ByVal pnpDeviceId As String) As String
    Dim deviceName As String = pnpDeviceId.Replace("\", "").Replace("", "#").ToLower()
    Using mounts As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SYSTEM\MountedDevices")
      If mounts IsNot Nothing Then
        For Each name As String In mounts.GetValueNames()
          Dim data As Byte() = TryCast(mounts.GetValue(name), Byte())
          ' Values are decoded as UTF-16 and searched by substring, with both sides lower-cased.
          ' Only names beginning with \DosDevices are considered.
          If name.StartsWith("\DosDevices") AndAlso data IsNot Nothing AndAlso Text.Encoding.Unicode.GetString(data).ToLower().Contains(deviceName) Then
            Return name.Substring("\DosDevices".Length)
          End If
        Next
      End If
    End Using
    Return ""
  End Function

  ''' <summary>
  ''' Whether the drive letter is the one the system folder is on
  ''' </summary>
  Public Shared Function IsSystemDriveLetter(ByVal driveLetter As String) As Boolean
    ' Compares case-insensitively by prefix, so an empty argument returns True.
    Return Environment.SystemDirectory.ToLower().StartsWith(driveLetter.ToLower())
  End Function

End Class
