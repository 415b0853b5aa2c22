Public Class FolderToolsTests
    Private Shared Function NewFolder() As String
        Dim folder As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Return folder
    End Function

    <Fact>
    Public Sub MovingAUserFolderCopiesItsTreeAndSetsTheVariable_RestoreSetsTheDefaultBack()
        Dim source As String = NewFolder()
        Directory.CreateDirectory(Path.Combine(source, "sub"))
        File.WriteAllText(Path.Combine(source, "sub", "a.txt"), "x")
        Dim target As String = Path.Combine(NewFolder(), "AppData")
        Using form As New TransferForm()
            form.ExecuteTransfer("HKEY_CURRENT_USER", "HKEY_CURRENT_USER", "appdata", source, target)
            Assert.Equal("x", File.ReadAllText(Path.Combine(target, "sub", "a.txt")))
            Assert.Equal(target, Registry.CurrentUser.OpenSubKey("Environment").GetValue("appdata"))

            form.SaveRegistryEntry("HKEY_CURRENT_USER", "HKEY_CURRENT_USER", "appdata", target)
            Dim defaultPath As String = Environment.GetFolderPath(Environment.SpecialFolder.UserProfile) & "\AppData\Roaming"
            Assert.Equal(defaultPath, Registry.CurrentUser.OpenSubKey("Environment").GetValue("appdata"))
            Assert.True(File.Exists(defaultPath & "\sub\a.txt"))
        End Using
    End Sub
End Class
