''' <summary>
''' Platform and Windows version names that OsDetector compares and returns
''' </summary>
Public Class Foomp
    Public Const s_WIN32 As String = "Win32Windows"
    Public Const s_WINNT As String = "Win32NT"
    Public Const s_95 As String = "Windows 95"
    Public Const s_98 As String = "Windows 98"
    Public Const s_98SE As String = "Windows 98 SE"
    Public Const s_ME As String = "Windows ME"
    Public Const s_NT351 As String = "Windows NT 3.51"
    Public Const s_NT41 As String = "Windows NT 4.0"
    Public Const s_2000 As String = "Windows 2000"
    Public Const s_XP As String = "Windows XP"
    Public Const s_2003 As String = "Windows Server 2003"
    Public Const s_Vista As String = "Windows Vista"
    Public Const s_7 As String = "Windows 7"
    Public Const s_2008 As String = "Windows Server 2008"
    Public Const s_8 As String = "Windows 8"
    Public Const g_Utilites As String = "Unknown"
End Class
