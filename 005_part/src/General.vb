''' <summary>
''' Exposes a set of Windows registry settings as on/off switches and as multiple-choice groups,
''' reading the registry on every get and writing it on every set, with nothing cached between
''' calls. The first three classes pick a hive through RegTree and then hand the key path and value
''' name to RegistryTweakBase helpers. The remaining classes open keys themselves with CreateSubKey
''' inside Using blocks, so each handle is closed after a single access. The two Choice classes
''' implement ISelectTweaker with an array of private nested IBooleanTweaker options. Every option
''' in a group reads and writes one shared registry value and reports itself enabled only when that
''' value equals its own number. Display texts come from Localizator.SG.Tr with a numeric entry and
''' an empty argument array.
''' </summary>
Public Class FlashPlayerUpdateTweak
	Inherits RegistryTweakBase
	Implements Interfaces.IBooleanTweaker

	#Region "IBooleanTweaker Members"
	''' <summary>
	''' The text is fetched through Localizator.SG.Tr on every read with entry 2412 and no format
	''' arguments, so nothing is stored in the instance; the other names and descriptions below
	''' follow the same pattern with their own entries.
	''' </summary>
	Public ReadOnly Property DisplayName() As String Implements Interfaces.IBooleanTweaker.Name
		Get
			Return Localizator.SG.Tr("", 2412, New Object() {})
		End Get
	End Property
	Public ReadOnly Property Description() As String Implements Interfaces.IBooleanTweaker.Description
		Get
			Return Localizator.SG.Tr("", 2413, New Object() {})
		End Get
	End Property
	''' <summary>
	''' The getter reports only what RegKeyExists returns for the FlashPlayerUpdate entry under
	''' SOFTWARE\Macromedia. The setter passes the Boolean straight to SetRegKey, so what gets
	''' written or removed for True and False is decided in the base class.
	''' </summary>
	Public Property IsEnabled() As Boolean Implements Interfaces.IBooleanTweaker.Value
		Get
			' The hive is assigned on every get and set rather than once, so the base helpers see
			' LocalMachine at the moment they run, even if RegTree was changed in between.
			Me.RegTree = Microsoft.Win32.Registry.LocalMachine
			Return Me.RegKeyExists("SOFTWARE\Macromedia", "FlashPlayerUpdate")
		End Get
		Set(ByVal value As Boolean)
			Me.RegTree = Microsoft.Win32.Registry.LocalMachine
			Me.SetRegKey("SOFTWARE\Macromedia", "FlashPlayerUpdate", value)
		End Set
	End Property

	#End Region
End Class

Public Class GoogleToolbarInstallStateTweak
	Inherits RegistryTweakBase
	Implements Interfaces.IBooleanTweaker

	#Region "IBooleanTweaker Members"
	Public ReadOnly Property DisplayName() As String Implements Interfaces.IBooleanTweaker.Name
		Get
			Return Localizator.SG.Tr("", 2414, New Object() {})
		End Get
	End Property
	Public ReadOnly Property Description() As String Implements Interfaces.IBooleanTweaker.Description
		Get
			Return Localizator.SG.Tr("", 2415, New Object() {})
		End Get
	End Property
	Public Property IsEnabled() As Boolean Implements Interfaces.IBooleanTweaker.Value
		Get
			' Same pattern as the Flash tweak but against CurrentUser, so only the current user's
			' hive is read or changed.
			Me.RegTree = Microsoft.Win32.Registry.CurrentUser
			Return Me.RegKeyExists("Software\Classes\Software", "GoogleToolbarInstallState")
		End Get
		Set(ByVal value As Boolean)
			Me.RegTree = Microsoft.Win32.Registry.CurrentUser
			Me.SetRegKey("Software\Classes\Software", "GoogleToolbarInstallState", value)
		End Set
	End Property

	#End Region
End Class

Public Class ThirdPartyCookiesTweak
	Inherits RegistryTweakBase
	Implements Interfaces.IBooleanTweaker

	#Region "IBooleanTweaker Members"
	Public ReadOnly Property DisplayName() As String Implements Interfaces.IBooleanTweaker.Name
		Get
			Return Localizator.SG.Tr("", 2416, New Object() {})
		End Get
	End Property
	Public ReadOnly Property Description() As String Implements Interfaces.IBooleanTweaker.Description
		Get
			Return Localizator.SG.Tr("", 2417, New Object() {})
		End Get
	End Property
	Public Property IsEnabled() As Boolean Implements Interfaces.IBooleanTweaker.Value
		Get
			' CurrentUser again, here pointing the base helpers at the Internet Explorer Main key
			' for the Use_Third_Party_Cookies entry.
			Me.RegTree = Microsoft.Win32.Registry.CurrentUser
			Return Me.RegKeyExists("Software\Microsoft\Internet Explorer\Main", "Use_Third_Party_Cookies")
		End Get
		Set(ByVal value As Boolean)
			Me.RegTree = Microsoft.Win32.Registry.CurrentUser
			Me.SetRegKey("Software\Microsoft\Internet Explorer\Main", "Use_Third_Party_Cookies", value)
		End Set
	End Property

	#End Region
End Class

<Interfaces.VistaOnly()> _
Public Class DwmCompositionTweak
	Implements Interfaces.IBooleanTweaker

	#Region "IBooleanTweaker Members"
	Public ReadOnly Property DisplayName() As String Implements Interfaces.IBooleanTweaker.Name
		Get
			Return Localizator.SG.Tr("", 2418, New Object() {})
		End Get
	End Property
	Public ReadOnly Property Description() As String Implements Interfaces.IBooleanTweaker.Description
		Get
			Return Localizator.SG.Tr("", 2419, New Object() {})
		End Get
	End Property
	Public Property IsEnabled() As Boolean Implements Interfaces.IBooleanTweaker.Value
		Get
			' CreateSubKey opens the key for writing and creates it if it is missing, so even a
			' plain read needs write access to LocalMachine and can leave an empty DWM key behind.
			Using regkey As Microsoft.Win32.RegistryKey = _
			Microsoft.Win32.Registry.LocalMachine.CreateSubKey("SOFTWARE\Microsoft\Windows\DWM")
				' A missing Composition value falls back to 1, so an absent value reads as
				' enabled. A stored value is compared as text: DWORD 1 gives "1" and reads True,
				' while 0 or 2 read False.
				Return regkey.GetValue("Composition", 1).ToString() = "1"
			End Using
		End Get
		Set(ByVal value As Boolean)
			Using regkey As Microsoft.Win32.RegistryKey = _
			Microsoft.Win32.Registry.LocalMachine.CreateSubKey("SOFTWARE\Microsoft\Windows\DWM")
				' Convert.ToInt32 maps True to 1 and False to 0, and an Int32 handed to SetValue
				' is stored as a DWORD.
				regkey.SetValue("Composition", System.Convert.ToInt32(value))
			End Using
		End Set
	End Property

	#End Region
End Class

<Interfaces.VistaOnly()> _
Public Class DynamicDaylightTimeDisabledTweak
	Implements Interfaces.IBooleanTweaker

	#Region "IBooleanTweaker Members"
	Public ReadOnly Property DisplayName() As String Implements Interfaces.IBooleanTweaker.Name
		Get
			Return Localizator.SG.Tr("", 2420, New Object() {})
		End Get
	End Property
	Public ReadOnly Property Description() As String Implements Interfaces.IBooleanTweaker.Description
		Get
			Return Nothing
		End Get
	End Property
	Public Property IsEnabled() As Boolean Implements Interfaces.IBooleanTweaker.Value
		Get
			Using regkey As Microsoft.Win32.RegistryKey = _
			Microsoft.Win32.Registry.LocalMachine.CreateSubKey("SYSTEM\CurrentControlSet\Control\TimeZoneInformation")
				' With no default given, a missing value comes back as Nothing, which
				' Convert.ToInt32 turns into 0, so it reads False. Any nonzero number, for example
				' 1, reads True.
				Return System.Convert.ToBoolean(System.Convert.ToInt32(regkey.GetValue("DynamicDaylightTimeDisabled")))
			End Using
		End Get
		Set(ByVal value As Boolean)
			Using regkey As Microsoft.Win32.RegistryKey = _
			Microsoft.Win32.Registry.LocalMachine.CreateSubKey("SYSTEM\CurrentControlSet\Control\TimeZoneInformation")
				regkey.SetValue("DynamicDaylightTimeDisabled", System.Convert.ToInt32(value))
			End Using
		End Set
	End Property

	#End Region
End Class

<Interfaces.VistaOnly()> _
Public Class StartupDelayChoice
	Implements Interfaces.ISelectTweaker

	''' <summary>
	''' Options are handed out in this order: 2, then 1, then 0. All three share Startupdelayinmsec
	''' under Explorer\Serialize in LocalMachine, so at most one of them can read True at any time.
	''' </summary>
	Private list As Interfaces.IBooleanTweaker() = New Interfaces.IBooleanTweaker() {New TwoValueOption(), _
	New OneValueOption(), New ZeroValueOption()}

	#Region "ISelectTweaker Members"
	Public ReadOnly Property DisplayName() As String Implements Interfaces.ISelectTweaker.Name
		Get
			Return Localizator.SG.Tr("", 2421, New Object() {})
		End Get
	End Property
	Public ReadOnly Property Description() As String Implements Interfaces.ISelectTweaker.Description
		Get
			Return Nothing
		End Get
	End Property
	''' <summary>
	''' Returns the field array itself rather than a copy, so a caller that replaces an element
	''' changes the options seen by every later caller.
	''' </summary>
	Public ReadOnly Property Options() As Interfaces.IBooleanTweaker() Implements Interfaces.ISelectTweaker.Options
		Get
			Return list
		End Get
	End Property

	#End Region

	''' <summary>
	''' Selected when Startupdelayinmsec holds 2.
	''' </summary>
	Private Class TwoValueOption
		Implements Interfaces.IBooleanTweaker

		#Region "IBooleanTweaker Members"
		Public ReadOnly Property DisplayName() As String Implements Interfaces.IBooleanTweaker.Name
			Get
				Return Localizator.SG.Tr("", 2422, New Object() {})
			End Get
		End Property
		Public ReadOnly Property Description() As String Implements Interfaces.IBooleanTweaker.Description
			Get
				Return Nothing
			End Get
		End Property
		Public Property IsEnabled() As Boolean Implements Interfaces.IBooleanTweaker.Value
			Get
				Using regkey As Microsoft.Win32.RegistryKey = _
					   Microsoft.Win32.Registry.LocalMachine.CreateSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer\Serialize")
					' The fallback is the string "3", which Convert.ToInt32 parses to 3. No option
					' matches 3, so a missing value leaves all three unselected. A stored
					' non-numeric string makes Convert.ToInt32 throw FormatException.
					Return System.Convert.ToInt32(regkey.GetValue("Startupdelayinmsec", "3")) = 2
				End Using
			End Get
			Set(ByVal value As Boolean)
				' Only True writes. Setting False does nothing, so an option is deselected only
				' when another option is set True and overwrites the shared value.
				If value Then
					Using regkey As Microsoft.Win32.RegistryKey = _
						   Microsoft.Win32.Registry.LocalMachine.CreateSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer\Serialize")
						regkey.SetValue("Startupdelayinmsec", 2)
					End Using
				End If
			End Set
		End Property

		#End Region
	End Class

	Private Class OneValueOption
		Implements Interfaces.IBooleanTweaker

		#Region "IBooleanTweaker Members"
		Public ReadOnly Property DisplayName() As String Implements Interfaces.IBooleanTweaker.Name
			Get
				Return Localizator.SG.Tr("", 2423, New Object() {})
			End Get
		End Property
		Public ReadOnly Property Description() As String Implements Interfaces.IBooleanTweaker.Description
			Get
				Return Nothing
			End Get
		End Property
		Public Property IsEnabled() As Boolean Implements Interfaces.IBooleanTweaker.Value
			Get
				Using regkey As Microsoft.Win32.RegistryKey = _
					   Microsoft.Win32.Registry.LocalMachine.CreateSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer\Serialize")
					' Same test as TwoValueOption but against 1. The shared fallback of 3 keeps
					' this False when the value is absent.
					Return System.Convert.ToInt32(regkey.GetValue("Startupdelayinmsec", "3")) = 1
				End Using
			End Get
			Set(ByVal value As Boolean)
				If value Then
					Using regkey As Microsoft.Win32.RegistryKey = _
						   Microsoft.Win32.Registry.LocalMachine.CreateSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer\Serialize")
						' Overwrites the shared value, which turns TwoValueOption and
						' ZeroValueOption False on their next read.
						regkey.SetValue("Startupdelayinmsec", 1)
					End Using
				End If
			End Set
		End Property

		#End Region
	End Class

	Private Class ZeroValueOption
		Implements Interfaces.IBooleanTweaker

		#Region "IBooleanTweaker Members"
		Public ReadOnly Property DisplayName() As String Implements Interfaces.IBooleanTweaker.Name
			Get
				Return Localizator.SG.Tr("", 2424, New Object() {})
			End Get
		End Property
		Public ReadOnly Property Description() As String Implements Interfaces.IBooleanTweaker.Description
			Get
				Return Nothing
			End Get
		End Property
		Public Property IsEnabled() As Boolean Implements Interfaces.IBooleanTweaker.Value
			Get
				Using regkey As Microsoft.Win32.RegistryKey = _
						Microsoft.Win32.Registry.LocalMachine.CreateSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer\Serialize")
					' An absent value still reads False here, because the fallback is 3 and not 0.
					Return System.Convert.ToInt32(regkey.GetValue("Startupdelayinmsec", "3")) = 0
				End Using
			End Get
			Set(ByVal value As Boolean)
				If value Then
					Using regkey As Microsoft.Win32.RegistryKey = _
						   Microsoft.Win32.Registry.LocalMachine.CreateSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer\Serialize")
						' After this write, only ZeroValueOption reads True, since the other two
						' compare against 2 and 1.
						regkey.SetValue("Startupdelayinmsec", 0)
					End Using
				End If
			End Set
		End Property

		#End Region
	End Class
End Class

<Interfaces.VistaOnly()> _
Public Class WaitToKillServiceTimeoutTweak
	Implements Interfaces.IBooleanTweaker

	#Region "IBooleanTweaker Members"
	Public ReadOnly Property DisplayName() As String Implements Interfaces.IBooleanTweaker.Name
		Get
			Return Localizator.SG.Tr("", 2425, New Object() {})
		End Get
	End Property
	Public ReadOnly Property Description() As String Implements Interfaces.IBooleanTweaker.Description
		Get
			Return Localizator.SG.Tr("", 2426, New Object() {})
		End Get
	End Property
	Public Property IsEnabled() As Boolean Implements Interfaces.IBooleanTweaker.Value
		Get
			Using regkey As Microsoft.Win32.RegistryKey = _
			Microsoft.Win32.Registry.LocalMachine.CreateSubKey("SYSTEM\CurrentControlSet\Control")
				' Any nonzero number reads True, for example a stored "20000" parses to 20000 and
				' reads True. The fallback "0" makes an absent value read False.
				Return System.Convert.ToBoolean(System.Convert.ToInt32(regkey.GetValue("WaitToKillServiceTimeout", "0")))
			End Using
		End Get
		Set(ByVal value As Boolean)
			Using regkey As Microsoft.Win32.RegistryKey = _
			Microsoft.Win32.Registry.LocalMachine.CreateSubKey("SYSTEM\CurrentControlSet\Control")
				' Only 1 or 0 is written, as a DWORD, so turning this on replaces any larger
				' stored timeout with 1.
				regkey.SetValue("WaitToKillServiceTimeout", System.Convert.ToInt32(value))
			End Using
		End Set
	End Property

	#End Region
End Class

<Interfaces.VistaOnly()> _
Public Class WaitToKillServiceTimeoutChoice
	Implements Interfaces.ISelectTweaker

	''' <summary>
	''' Both options share the WaitToKillServiceTimeout value used by WaitToKillServiceTimeoutTweak.
	''' An absent value or 0 selects ZeroOption and 1 selects OneOption. Any other number, such as
	''' 5000, selects neither, even though WaitToKillServiceTimeoutTweak reads that value as True.
	''' </summary>
	Private list As Interfaces.IBooleanTweaker() = New Interfaces.IBooleanTweaker() {New ZeroOption(), _
	New OneOption()}

	#Region "ISelectTweaker Members"
	Public ReadOnly Property DisplayName() As String Implements Interfaces.ISelectTweaker.Name
		Get
			Return Localizator.SG.Tr("", 2427, New Object() {})
		End Get
	End Property
	Public ReadOnly Property Description() As String Implements Interfaces.ISelectTweaker.Description
		Get
			Return Nothing
		End Get
	End Property
	Public ReadOnly Property Options() As Interfaces.IBooleanTweaker() Implements Interfaces.ISelectTweaker.Options
		Get
			Return list
		End Get
	End Property

	#End Region

	Private Class ZeroOption
		Implements Interfaces.IBooleanTweaker

		#Region "IBooleanTweaker Members"
		Public ReadOnly Property DisplayName() As String Implements Interfaces.IBooleanTweaker.Name
			Get
				' Reuses text entry 2423, the same entry OneValueOption shows.
				Return Localizator.SG.Tr("", 2423, New Object() {})
			End Get
		End Property
		Public ReadOnly Property Description() As String Implements Interfaces.IBooleanTweaker.Description
			Get
				Return Nothing
			End Get
		End Property
		Public Property IsEnabled() As Boolean Implements Interfaces.IBooleanTweaker.Value
			Get
				Using regkey As Microsoft.Win32.RegistryKey = _
					  Microsoft.Win32.Registry.LocalMachine.CreateSubKey("SYSTEM\CurrentControlSet\Control")
					' Because the fallback is "0", an absent value already counts as this option
					' selected.
					Return System.Convert.ToInt32(regkey.GetValue("WaitToKillServiceTimeout", "0")) = 0
				End Using
			End Get
			Set(ByVal value As Boolean)
				' As in the startup delay options, False is ignored, and only True writes the
				' shared value.
				If value Then
					Using regkey As Microsoft.Win32.RegistryKey = _
						   Microsoft.Win32.Registry.LocalMachine.CreateSubKey("SYSTEM\CurrentControlSet\Control")
						regkey.SetValue("WaitToKillServiceTimeout", 0)
					End Using
				End If
			End Set
		End Property

		#End Region
	End Class

	Private Class OneOption
		Implements Interfaces.IBooleanTweaker

		#Region "IBooleanTweaker Members"
		Public ReadOnly Property DisplayName() As String Implements Interfaces.IBooleanTweaker.Name
			Get
				Return Localizator.SG.Tr("", 2428, New Object() {})
			End Get
		End Property
		Public ReadOnly Property Description() As String Implements Interfaces.IBooleanTweaker.Description
			Get
				Return Nothing
			End Get
		End Property
		Public Property IsEnabled() As Boolean Implements Interfaces.IBooleanTweaker.Value
			Get
				Using regkey As Microsoft.Win32.RegistryKey = _
					   Microsoft.Win32.Registry.LocalMachine.CreateSubKey("SYSTEM\CurrentControlSet\Control")
					' Reads True only for exactly 1. This is the value
					' WaitToKillServiceTimeoutTweak writes when it is set True, so both read True
					' together after that write.
					Return System.Convert.ToInt32(regkey.GetValue("WaitToKillServiceTimeout", "0")) = 1
				End Using
			End Get
			Set(ByVal value As Boolean)
				If value Then
					Using regkey As Microsoft.Win32.RegistryKey = _
						   Microsoft.Win32.Registry.LocalMachine.CreateSubKey("SYSTEM\CurrentControlSet\Control")
						regkey.SetValue("WaitToKillServiceTimeout", 1)
					End Using
				End If
			End Set
		End Property

		#End Region
	End Class
End Class
