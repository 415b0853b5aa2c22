Imports System.Runtime.InteropServices

''' <summary>
''' shell32 and shlwapi calls of FileOperation, FolderBrowser, ShellComFactory and ShellLauncher
''' </summary>
Public Class NativeMethods
    Public Enum SpecialFolder As Integer
        Desktop = 0
    End Enum

    <StructLayout(LayoutKind.Sequential, CharSet:=CharSet.Unicode)> _
    Public Structure FileOperationInfo
        Public hwnd As IntPtr
        Public wFunc As UInteger
        Public pFrom As IntPtr
        Public pTo As IntPtr
        Public fFlags As UShort
        Public fAnyOperationsAborted As Integer
        Public hNameMappings As IntPtr
        Public lpszProgressTitle As String
    End Structure

    Public Delegate Function BrowseCallback(ByVal hWnd As IntPtr, ByVal uMsg As UInteger, ByVal lParam As Integer, ByVal lpData As Integer) As Integer

    <StructLayout(LayoutKind.Sequential, CharSet:=CharSet.Unicode)> _
    Public Structure BrowseInfo
        Public hwndOwner As IntPtr
        Public pidlRoot As IntPtr
        Public pszDisplayName As String
        Public lpszTitle As String
        Public ulFlags As UInteger
        Public lpfn As BrowseCallback
        Public lParam As Integer
        Public iImage As Integer
    End Structure

    <StructLayout(LayoutKind.Explicit, Size:=272)> _
    Public Structure StrRet
        <FieldOffset(0)> Public uType As UInteger
        <FieldOffset(8)> Public pOleStr As IntPtr
    End Structure

    <DllImport("shell32.dll", CharSet:=CharSet.Unicode)> _
    Public Shared Function SHFileOperation(ByRef info As FileOperationInfo) As Integer
    End Function

    <DllImport("shell32.dll")> _
    Public Shared Sub SHChangeNotify(ByVal wEventId As UInteger, ByVal uFlags As UInteger, ByVal dwItem1 As IntPtr, ByVal dwItem2 As IntPtr)
    End Sub

    <DllImport("shell32.dll")> _
    Public Shared Function SHGetFolderLocation(ByVal hwndOwner As IntPtr, ByVal nFolder As Integer, ByVal hToken As IntPtr, ByVal dwReserved As Integer, ByRef ppidl As IntPtr) As Integer
    End Function

    <DllImport("shell32.dll", CharSet:=CharSet.Unicode)> _
    Public Shared Function SHParseDisplayName(ByVal pszName As String, ByVal pbc As IntPtr, ByRef ppidl As IntPtr, ByVal sfgaoIn As UInteger, ByRef psfgaoOut As UInteger) As Integer
    End Function

    <DllImport("shell32.dll", CharSet:=CharSet.Unicode)> _
    Public Shared Function SHBrowseForFolder(ByRef lpbi As BrowseInfo) As IntPtr
    End Function

    <DllImport("shlwapi.dll")> _
    Public Shared Function StrRetToBSTR(ByRef pstr As StrRet, ByVal pidl As IntPtr, <MarshalAs(UnmanagedType.BStr)> ByRef pbstr As String) As Integer
    End Function

    <DllImport("shell32.dll")> _
    Public Shared Function SHGetMalloc(ByRef ppMalloc As IntPtr) As Integer
    End Function

    <DllImport("shell32.dll")> _
    Public Shared Function SHGetDesktopFolder(ByRef ppshf As IntPtr) As Integer
    End Function

    <DllImport("shell32.dll", CharSet:=CharSet.Unicode)> _
    Public Shared Function ShellExecute(ByVal hwnd As IntPtr, ByVal lpOperation As String, ByVal lpFile As String, ByVal lpParameters As String, ByVal lpDirectory As String, ByVal nShowCmd As Integer) As IntPtr
    End Function
End Class
