Public Class OsDetector
	Public Shared Function IsWindows98() As Boolean
		Return GetOsName() = Foomp.s_98
	End Function
	Public Shared Function IsWindowsVista() As Boolean
		Return GetOsName() = Foomp.s_Vista
	End Function
	Public Shared Function IsWindowsXpLike() As Boolean
		Return GetOsName() = Foomp.s_XP
	End Function
	Public Shared Function IsWindows95() As Boolean
		Return GetOsName() = Foomp.s_95
	End Function
	Public Shared Function IsWindows2000() As Boolean
		Return GetOsName() = Foomp.s_2000
	End Function
	Public Shared Function GetOsName() As String
		Dim os As OperatingSystem = System.Environment.OSVersion

		Select Case os.Platform.ToString
			Case Foomp.s_WIN32
				Select Case os.Version.Minor
					Case 0
						Return Foomp.s_95
					Case 10
						Select Case os.Version.Revision.ToString
							Case Foomp.s_WIN32
								Return Foomp.s_98
							Case Else
								Return Foomp.s_98SE
						End Select
					Case 90
						Return Foomp.s_ME
				End Select
			Case Foomp.s_WINNT
				Select Case os.Version.Major
					Case 3
						Return Foomp.s_NT351
					Case 4
						Return Foomp.s_NT41
					Case 5
						Select Case os.Version.Minor
							Case 0
								Return Foomp.s_2000
							Case 1
								Return Foomp.s_XP
							Case 2
								Return Foomp.s_2003
						End Select
					Case 6
						Select Case os.Version.Minor
							Case 0
								Return Foomp.s_Vista
							Case 1
								Return Foomp.s_7
							Case 2
								Return Foomp.s_8
						End Select
				End Select
		End Select
		Return Localizator.SG.Tr(Foomp.g_Utilites, 2549)
	End Function
End Class
