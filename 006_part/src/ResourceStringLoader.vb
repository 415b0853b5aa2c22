''' <summary>
''' Reads one string resource from a module file through Win32 ANSI calls: it loads the module,
''' copies the string with the given ID into a 300-character buffer, releases the module and returns
''' an empty string when any step fails.
''' </summary>
Public Class ResourceStringLoader

    Private Declare Function LoadLibrary Lib "kernel32" Alias "LoadLibraryA" (ByVal lpLibFileName As String) As IntPtr
    Private Declare Function FreeLibrary Lib "kernel32" (ByVal hLibModule As IntPtr) As Boolean
    Private Declare Function LoadString Lib "user32" Alias "LoadStringA" (ByVal hInstance As IntPtr, ByVal uID As UInt32, ByVal lpBuffer As System.Text.StringBuilder, ByVal nBufferMax As Integer) As Integer

    Public Shared Function GetResourceString(ByVal fileName As String, ByVal resourceID As Integer) As String
        Dim phInst As IntPtr = IntPtr.Zero
        Dim myBuffer As New System.Text.StringBuilder(300)
        Try
            phInst = LoadLibrary(fileName)
            If phInst <> IntPtr.Zero Then
                ' A zero count means the ID was not found or the string is empty; longer strings
                ' are cut to the buffer capacity.
                If LoadString(phInst, resourceID, myBuffer, myBuffer.Capacity) > 0 Then
                    FreeLibrary(phInst)
                    Return myBuffer.ToString()
                End If
            End If
        Catch
        End Try
        ' Every failure path ends here, including a swallowed exception.
        FreeLibrary(phInst)
        Return ""
    End Function

End Class
