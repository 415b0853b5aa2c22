''' <summary>
''' Deletes the files of a directory and its subdirectories
''' </summary>
Public Module DirectoryCleaner
    ''' <summary>
    ''' Deletes files recursively but leaves every directory in place, including the ones it
    ''' empties, and a missing folder throws from GetFiles.
    ''' </summary>
    Public Sub ClearDirectory(ByVal folder As String)
        Dim dirInfo As New System.IO.DirectoryInfo(folder)

        For Each fileInfo As System.IO.FileInfo In dirInfo.GetFiles()
            Try
                ' A failed delete is swallowed, so one locked file doesn't stop the rest.
                fileInfo.Delete()
                System.Threading.Thread.Sleep(0)
            Catch
            End Try
        Next

        For Each subDir As System.IO.DirectoryInfo In dirInfo.GetDirectories()
            Try
                ClearDirectory(subDir.FullName)
            Catch
            End Try
        Next
    End Sub
End Module
