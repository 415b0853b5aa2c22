''' <summary>
''' Maps System.Environment.OSVersion to one of the OsNames constants. The platform's name selects a
''' branch: the Win32 Windows branch is decided by minor version 0, 10 or 90, and the NT branch by
''' major version 3 to 6 and then minor version. Any combination without a case, such as NT 6.3,
''' falls through to a localized unknown name from Localizator.SG.Tr. Each Is… predicate calls
''' GetOsName afresh and matches exactly one name, so IsWindowsXpLike is true only for the XP
''' result.
''' </summary>
Public Class OsDetector
	Public Shared Function IsWindows98() As Boolean
		Return GetOsName() = OsNames.Windows98
	End Function
	Public Shared Function IsWindowsVista() As Boolean
		Return GetOsName() = OsNames.WindowsVista
	End Function
	Public Shared Function IsWindowsXpLike() As Boolean
		Return GetOsName() = OsNames.WindowsXP
	End Function
	Public Shared Function IsWindows95() As Boolean
		Return GetOsName() = OsNames.Windows95
	End Function
	Public Shared Function IsWindows2000() As Boolean
		Return GetOsName() = OsNames.Windows2000
	End Function
	Public Shared Function GetOsName() As String
		Dim os As OperatingSystem = System.Environment.OSVersion

		Select Case os.Platform.ToString
			Case OsNames.Win32WindowsPlatform
				Select Case os.Version.Minor
					Case 0
						Return OsNames.Windows95
					Case 10
						Select Case os.Version.Revision.ToString
							Case OsNames.Win32WindowsPlatform
								Return OsNames.Windows98
							Case Else
								Return OsNames.Windows98SE
						End Select
					Case 90
						Return OsNames.WindowsMe
				End Select
			Case OsNames.Win32NTPlatform
				Select Case os.Version.Major
					Case 3
						Return OsNames.WindowsNT351
					Case 4
						Return OsNames.WindowsNT40
					Case 5
						Select Case os.Version.Minor
							Case 0
								Return OsNames.Windows2000
							Case 1
								Return OsNames.WindowsXP
							Case 2
								Return OsNames.WindowsServer2003
						End Select
					Case 6
						Select Case os.Version.Minor
							Case 0
								Return OsNames.WindowsVista
							Case 1
								Return OsNames.Windows7
							Case 2
								Return OsNames.Windows8
						End Select
				End Select
		End Select
		Return Localizator.SG.Tr(OsNames.Unknown, 2549)
	End Function
End Class
