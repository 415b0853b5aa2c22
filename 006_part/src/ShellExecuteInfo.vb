' Opens an existing file or folder through the Windows shell by filling this class as a native
' execute-info block and passing it to shell32. OpenPath creates the instance, sets its size,
' path, show mode, mask and verb, then hands it to ShellExecuteEx, while the public fields form
' the block itself.
Imports System.Runtime.InteropServices

<StructLayout(LayoutKind.Sequential)> Public Class ShellExecuteInfo
    Private Const ShowNormalWindow = 5
    Private Const InvokeIdListMask = 12

    Private Declare Auto Function ShellExecuteEx Lib "shell32.dll" Alias "ShellExecuteEx" (ByVal info As ShellExecuteInfo) As Integer

    ''' <summary>
    ''' Метод, отвечающий за открытие папки/файла в проводнике
    ''' </summary>
    ''' <param name="path">Путь на открытие</param>
    Public Shared Sub OpenPath(ByVal path As String)
        ' A path that is neither an existing file nor an existing directory is skipped, so nothing
        ' is launched.
        If IO.File.Exists(path) Or IO.Directory.Exists(path) Then
            Dim info As New ShellExecuteInfo
            ' The shell reads this size to recognise the block's layout.
            info.StructSize = Marshal.SizeOf(GetType(ShellExecuteInfo))
            info.FilePath = path
            info.Show = ShowNormalWindow
            info.Mask = InvokeIdListMask
            info.Verb = StringTable.a("", 3)
            ShellExecuteInfo.ShellExecuteEx(info)
        End If
    End Sub

    ''' <summary>
    ''' Keep the field order as declared, because sequential layout maps each field to its native
    ''' position.
    ''' </summary>
    Public StructSize As Integer
    Public Mask As Integer
    Public WindowHandle As IntPtr
    <MarshalAs(UnmanagedType.LPWStr), VBFixedString(255)> Public Verb As String = ""
    <MarshalAs(UnmanagedType.LPWStr), VBFixedString(255)> Public FilePath As String = ""
    <MarshalAs(UnmanagedType.LPWStr), VBFixedString(255)> Public Parameters As String = ""
    <MarshalAs(UnmanagedType.LPWStr), VBFixedString(255)> Public Directory As String = ""
    Public Show As Integer
    Public InstanceApp As IntPtr
    Public IdList As IntPtr
    Public ClassName As String
    Public ClassKey As IntPtr
    Public HotKey As Integer
    Public Icon As IntPtr
    Public Process As IntPtr
End Class
