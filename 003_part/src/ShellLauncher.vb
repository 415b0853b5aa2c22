''' <summary>
'''    <para>Runs executable files.</para>
'''    <para>В случае ошибки ShellExecute возвращает значение меньше или равное 32.</para>
''' </summary>
Public Class ShellLauncher
	Public Const Open As String = "open"
	Public Const Edit As String = "edit"
	Public Const Explore As String = "explore"
	Public Const Find As String = "find"
	Public Const Print As String = "print"

	'Параметры запуска.
	Public OwnerHandle As IntPtr = IntPtr.Zero
	Public Operation As String = ""
	Public File As String = ""
	Public Parameters As String = ""
	Public Directory As String = ""
	Public ShowCommand As ShowWindowCommand = ShowWindowCommand.ShowNormal

	Public Function Start() As Boolean
		' Every field goes to ShellExecute unchanged, and Start inspects only the returned value,
		' so a result of 42 gives True and 2 gives False.
		Dim result As Integer = CInt(NativeMethods.ShellExecute(OwnerHandle, Operation, File, Parameters, Directory, CInt(ShowCommand)))
		If result <= 32 Then
			Return False
		End If
		Return True
	End Function

	''' <summary>
	''' ShowNormalAlias and ShowMaximizedAlias repeat the values 1 and 3, so converting those
	''' numbers back to a name may yield either member.
	''' </summary>
	Public Enum ShowWindowCommand As Integer
		Hidden = 0
		ShowNormal = 1
		ShowNormalAlias = 1
		ShowMinimized = 2
		ShowMaximized = 3
		ShowMaximizedAlias = 3
		ShowNoActivate = 4
		Show = 5
		Minimize = 6
		ShowMinNoActive = 7
		ShowNoActive = 8
		Restore = 9
		ShowDefault = 10
	End Enum

	''' <summary>
	''' Several members share values: InvokeIdList and NoConsole are both 2, and IconFile and
	''' ForceNoConsole are both 3, so equality tests cannot tell them apart.
	''' </summary>
	Public Enum ExecuteOption As Integer
		None = 0
		InvokeIdList = 2
		IconFile = 3
		HotKey = 11
		NoCloseProcess = 5
		ConnectNetworkDrive = 27
		NoAsync = 30
		HasLinkName = 29
		NoUi = 28
		UnicodeStrings = 32
		NoConsole = 2
		ShowHotKey = 31
		NoZoneCheck = 8
		ForceNoConsole = 3
		ClassNameOnly = 26
	End Enum

	''' <summary>
	''' Some members overlap as bit sets: ClassKey 3 contains ClassName 1, and InvokeIdListOnly 12
	''' contains IdList 4, so a HasFlag test for the smaller member is also true for the larger.
	''' </summary>
	<Flags()> _
	Public Enum ExecuteFlags As Integer
		ClassName = 1
		ClassKey = 3
		IdList = 4
		InvokeIdListOnly = 12
		IconFileOnly = 16
		HotKeyOnly = 32
		NoAsyncOnly = 64
		HasLinkNameOnly = 128
		NoUiOnly = 256
		UnicodeOnly = 512
		NoConsoleOnly = 1024
		ShowHotKeyOnly = 16384
		NoZoneCheckOnly = 32768
		ForceNoConsoleOnly = 1048576
		ClassNameOnlyAlt = 2097152
		WaitForInputIdle = 16777216
		NoUiAlt = 33554432
		NoDrop = 67108864
	End Enum
End Class
