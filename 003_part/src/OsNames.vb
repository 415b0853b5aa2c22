''' <summary>
''' Platform and Windows version names that OsDetector compares and returns
''' </summary>
Public Class OsNames
    Public Const Win32WindowsPlatform As String = "Win32Windows"
    Public Const Win32NTPlatform As String = "Win32NT"
    Public Const Windows95 As String = "Windows 95"
    Public Const Windows98 As String = "Windows 98"
    Public Const Windows98SE As String = "Windows 98 SE"
    Public Const WindowsMe As String = "Windows ME"
    Public Const WindowsNT351 As String = "Windows NT 3.51"
    Public Const WindowsNT40 As String = "Windows NT 4.0"
    Public Const Windows2000 As String = "Windows 2000"
    Public Const WindowsXP As String = "Windows XP"
    Public Const WindowsServer2003 As String = "Windows Server 2003"
    Public Const WindowsVista As String = "Windows Vista"
    Public Const Windows7 As String = "Windows 7"
    Public Const WindowsServer2008 As String = "Windows Server 2008"
    Public Const Windows8 As String = "Windows 8"
    Public Const Unknown As String = "Unknown"
End Class
