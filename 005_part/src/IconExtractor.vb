Imports Microsoft.Win32
Imports Interfaces
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.IO
Imports System.Reflection
Imports System.Runtime.InteropServices
Imports System.Security.AccessControl
Imports System.ServiceProcess
Imports System.Management
Imports System.Text

Public Module IconExtractor

    Public Declare Function DestroyIcon Lib "user32.dll" (ByVal hIcon As Integer) As Integer

    Private Declare Function ExtractIcon Lib "shell32.dll" Alias "ExtractIconA" (ByVal hInst As IntPtr, ByVal lpszExeFileName As String, ByVal nIconIndex As Integer) As IntPtr

    Private Structure ShellFileInfo
        Public IconHandle As IntPtr ' : icon 
        Public IconIndex As Integer ' : icoIndex 
        Public Attributes As Integer ' : SFGAO_ flags 
        <MarshalAs(UnmanagedType.LPStr)> Public DisplayName As String
        <MarshalAs(UnmanagedType.LPStr)> Public TypeName As String

        Public Sub New(ByVal flags As Boolean)
            IconHandle = IntPtr.Zero
            IconIndex = 0
            Attributes = 0
            DisplayName = Nothing
            TypeName = Nothing
        End Sub
    End Structure

    Public Enum IconSize
        Small = 1
        Large = 0
    End Enum

    <Flags()> _
    Private Enum FileInfoFlags As Integer
        DisplayName = &H200
        Icon = &H100
        LargeIcon = &H0
        SmallIcon = &H1
        SysIconIndex = &H4000
        TypeName = &H400
        UseFileAttributes = &H10
    End Enum

    Private Declare Auto Function SHGetFileInfo Lib "shell32" _
       (ByVal pszPath As String, _
       ByVal dwFileAttributes As Integer, _
       ByRef psfi As ShellFileInfo, _
       ByVal cbFileInfo As Integer, _
       ByVal uFlags As FileInfoFlags) As Integer
    Private Declare Function ExtractIconExA Lib "shell32.dll" ( _
        ByVal lpszFile As String, _
        ByVal nIconIndex As Integer, _
        ByRef phiconLarge As Integer, _
        ByRef phiconSmall As Integer, _
        ByVal nIcons As Integer _
    ) As Integer

    Public Declare Unicode Function PickIconDlg Lib "shell32.dll" Alias "#62" (ByVal hWnd As IntPtr, ByVal iconPath As StringBuilder, ByVal bufferSize As Integer, ByRef iconIndex As Integer) As Integer

    ''' <summary>
    ''' Extracts an icon from a file and returns it as a bitmap
    ''' </summary>
    ''' <param name="Path">Full file or resource path</param>
    ''' <param name="iconIndex">Icon Index 0+</param>
    ''' <returns></returns>
    Public Function LoadIconBitmap(ByVal Path As String, ByVal iconIndex As Integer) As Bitmap
        Try
            Dim exeModule As Reflection.Module = Assembly.GetExecutingAssembly.GetModules()(0)
            Dim instance As IntPtr = _
            System.Runtime.InteropServices.Marshal.GetHINSTANCE(exeModule)

            Dim hIcon As IntPtr = ExtractIcon(instance, Path, iconIndex)
            Return Bitmap.FromHicon(hIcon)
        Catch ex As Exception

        End Try
        Return Nothing
    End Function

    ''' <summary>
    ''' Extracts an icon from a file and returns it as an icon object.
    ''' </summary>
    ''' <param name="Path">Full file or resource path</param>
    ''' <param name="iconIndex">Icon Index 0+</param>
    ''' <returns></returns>
    Public Function LoadIcon(ByVal Path As String, ByVal iconIndex As Integer) As Icon
        Try
            Dim exeModule As Reflection.Module = Assembly.GetExecutingAssembly.GetModules()(0)
            Dim instance As IntPtr = _
            System.Runtime.InteropServices.Marshal.GetHINSTANCE(exeModule)
            Dim hIcon As IntPtr = ExtractIcon(instance, Path, iconIndex)

            If hIcon.ToInt64 = 0 OrElse hIcon.ToInt64 = 1 Then
                Return Nothing
            End If
            Return Icon.FromHandle(hIcon)
        Catch ex As Exception

        End Try
        Return Nothing
    End Function


    ''' <summary>
    ''' Gets an icon for a file based on it's content type in the registry.
    ''' Optionally saves the icon to a specified file name.
    ''' </summary>
    ''' <param name="FileName">Full file path</param>
    ''' <param name="size">Either Large or Small</param>
    ''' <param name="SaveToFile">If not empty, the icon is saved to this file.</param>
    ''' <returns></returns>
    Public Function GetFileIcon(ByVal FileName As String, ByVal size As IconSize, ByVal SaveToFile As String) As Icon
        Try

            Dim info As New ShellFileInfo(True)
            Dim cbFileInfo As Integer = Marshal.SizeOf(info)
            Dim flags As FileInfoFlags
            flags = FileInfoFlags.Icon Or FileInfoFlags.UseFileAttributes
            flags = flags + size
            SHGetFileInfo(FileName, 256, info, cbFileInfo, flags)
            Dim ico As Icon = Icon.FromHandle(info.IconHandle)
            If Not String.IsNullOrEmpty(SaveToFile) Then
                Using stream As System.IO.FileStream = _
                    New System.IO.FileStream(SaveToFile, IO.FileMode.Create)
                    ico.Save(stream)
                End Using
            End If
            IconStash.Add(ico)
            Return ico
        Catch ex As Exception

        End Try
        Return Nothing
    End Function

    '
    ' Summary:
    ' Retrieves the icons with the specified index
    ' from the specified file.
    '
    ' Parameters:
    ' file:
    ' File to extract icons from.
    '
    ' index:
    ' Zero based index of the first icon to extract.
    '
    ' large:
    ' Specifies whether large or small icons are extracted.
    '
    ' Returns:
    ' Bitmap object representing the extracted icon, or null if the
    ' icon doesn't exist or isn't extracted.
    '
    Public Function GetShellIconBitmap(ByVal file As String, ByVal index As Short, ByVal large As Boolean) As System.Drawing.Bitmap
        Try
            Dim iconLargeVal As Integer = 0
            Dim iconSmallVal As Integer = 0


            If ExtractIconExA(file, index, iconLargeVal, iconSmallVal, 1) <= 0 Then
                Return Nothing
            End If

            Dim icon = If(large, New IntPtr(iconLargeVal), New IntPtr(iconSmallVal))


            Dim bitmap = System.Drawing.Bitmap.FromHicon(icon)

            If iconLargeVal <> 0 Then
                DestroyIcon(iconLargeVal)
            End If

            If iconSmallVal <> 0 Then
                DestroyIcon(iconSmallVal)
            End If

            Return bitmap
        Catch
        End Try

        Return Nothing
    End Function
    Public Function ConvertToIcon(ByVal img As Image) As Icon
        Dim bmp As New Bitmap(img)

        Dim Ico As Icon = Icon.FromHandle(bmp.GetHicon)
        bmp.Dispose()

        Return Ico

    End Function

    Public Function ParseIconLocation(ByVal Entry As String) As String()
        Dim IconEntry As String() = New String() {Nothing, Nothing}
        If InStr(Entry, ",") > 0 Then
            IconEntry = Entry.Split(CChar(","))
        Else : IconEntry(0) = Entry : IconEntry(1) = "0"
        End If
        If (IconEntry(0).StartsWith("""") AndAlso IconEntry(0).EndsWith("""")) Then
            IconEntry(0) = IconEntry(0).Split(""""c)(1)
        End If

        If InStr(IconEntry(0), "\") = 0 Then
            IconEntry(0) = System.Environment.SystemDirectory + "\" + IconEntry(0)
        End If

        Return IconEntry
    End Function


    Private ReadOnly IconStash As New List(Of Icon)

End Module
