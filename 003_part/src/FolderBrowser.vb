Imports System.Runtime.InteropServices

Public Class FolderBrowser
	''' <summary>
	''' Вызывается при инициализации окна выбора каталога.
	''' </summary>
	Public Event Initialized As InitializedHandler
	''' <summary>
	''' Вызывается, когда в окне выбора каталога происходит некоторое событие.
	''' </summary>
	Public Event UnknownMessage As UnknownHandler
	''' <summary>
	''' Вызывается при смене выбранного элемента.
	''' </summary>
	Public Event SelectionChanged As SelectionChangedHandler
	''' <summary>
	''' Вызывается, когда происходит событие валидации выбранного элемента (обычно по нажатию OK).
	''' </summary>
	Public ValidateFailed As ValidateFailedHandler

	''' <summary>
	''' Handle окна-владельца.
	''' </summary>
	Public OwnerHandle As IntPtr = IntPtr.Zero
	Public RootType As RootKind = RootKind.Special
	Public RootFolder As NativeMethods.SpecialFolder = NativeMethods.SpecialFolder.Desktop
	Public RootPath As String = ""
	Private _DisplayName As String = ""
	''' <summary>
	''' * Текст для формирования заголовка окна. (необязательно).
	''' </summary>
	Public Title As String = ""
	Public RootPidl As IntPtr = IntPtr.Zero
	Private _selectedPath As String = ""
	''' <summary>
	''' Режимы выбора
	''' </summary>
	Public Flags As BrowseFlags = BrowseFlags.ShowStatusText Or BrowseFlags.ShowEditBox Or BrowseFlags.ValidateSelection Or BrowseFlags.NewDialogStyle Or BrowseFlags.BrowseIncludeFiles Or BrowseFlags.Shareable

#Region "User32"
	'обращение к функциям в окне проводника.
	<DllImport("User32.dll")> _
	Public Shared Function SendMessage(ByVal hWnd As IntPtr, ByVal Msg As UInteger, ByVal wParam As UInteger, ByVal lParam As Integer) As Integer
	End Function
	'обращение к функциям в окне проводника.
	<DllImport("User32.dll")> _
	Public Shared Function SendMessage(ByVal hWnd As IntPtr, ByVal Msg As UInteger, ByVal wParam As UInteger, <MarshalAs(UnmanagedType.LPWStr)> ByVal lParam As String) As Integer
	End Function
#End Region

#Region "Methods"
	''' <summary>
	''' Включает или выключает кнопку ОК в указанном окне.
	''' </summary>
	''' <param name="hWnd">Handle окна с кнопкой ОК.</param>
	Public Sub EnableOk(ByVal hWnd As IntPtr, ByVal Enable As Boolean)
		SendMessage(hWnd, CUInt(CallbackMessage.EnableOk), 0, If(Enable, 1, 0))
	End Sub
	''' <summary>
	''' Раскрывает указанный каталог в заданном окне.
	''' </summary>
	''' <param name="hWnd">Handle окна, в котором следует раскрыть каталог.</param>
	''' <param name="Folder">Каталог для раскрытия.</param>
	Public Sub SetExpanded(ByVal hWnd As IntPtr, ByVal Folder As String)
		SendMessage(hWnd, CUInt(CallbackMessage.SetExpanded), 1, Folder)
	End Sub
	''' <summary>
	''' Вставляет указанный текст в кнопку ОК в заданном окне.
	''' </summary>
	''' <param name="hWnd">Handle существующего окна, в котором надо поменять текст.</param>
	''' <param name="Caption">Заголовок кнопки ОК.</param>
	Public Sub SetOkText(ByVal hWnd As IntPtr, ByVal Caption As String)
		SendMessage(hWnd, CUInt(CallbackMessage.SetOkText), 0, Caption)
	End Sub
	''' <summary>
	''' Делает выбранным указанный каталог в заданном окне.
	''' </summary>
	''' <param name="hWnd">Handle окна, в котором следует провести выбор.</param>
	''' <param name="Folder">Каталог для выбора.</param>
	Public Sub SetSelection(ByVal hWnd As IntPtr, ByVal Folder As String)
		SendMessage(hWnd, CUInt(CallbackMessage.SetSelectionUnicode), 1, Folder)
	End Sub
	''' <summary>
	''' Устанавливает заданный текст в строке состояния окна.
	''' </summary>
	''' <param name="hWnd">Handle окна, у которого надо изменить строку состояния.</param>
	''' <param name="Caption">Новый текст для строки состояния.</param>
	Public Sub SetStatusText(ByVal hWnd As IntPtr, ByVal Caption As String)
		SendMessage(hWnd, CUInt(CallbackMessage.SetStatusTextUnicode), 1, Caption)
	End Sub
#End Region

	Private Function OnBrowseCallback(ByVal hWnd As IntPtr, ByVal uMsg As UInteger, ByVal lParam As Integer, ByVal lpData As Integer) As Integer
		Select Case CType(CInt(uMsg), CallbackMessage)
			Case CallbackMessage.Initialized
				RaiseEvent Initialized(Me, New InitializedEventArgs(hWnd))
			Case CallbackMessage.UnknownCallback
				RaiseEvent UnknownMessage(Me, New UnknownEventArgs(hWnd, CType(lParam, IntPtr)))
			Case CallbackMessage.SelectionChanged
				RaiseEvent SelectionChanged(Me, New SelectionChangedEventArgs(hWnd, CType(lParam, IntPtr)))
			Case CallbackMessage.ValidateFailedAnsi
				If ValidateFailed IsNot Nothing Then
					Dim folderName As String = Marshal.PtrToStringAnsi(CType(lParam, IntPtr))
					Dim args As New ValidateFailedEventArgs(hWnd, folderName)
					Return ValidateFailed.Invoke(Me, args)
				End If
			Case CallbackMessage.ValidateFailedUnicode
				If ValidateFailed IsNot Nothing Then
					Dim folderName As String = Marshal.PtrToStringUni(CType(lParam, IntPtr))
					Dim args As New ValidateFailedEventArgs(hWnd, folderName)
					Return ValidateFailed.Invoke(Me, args)
				End If
		End Select
		Return 0
	End Function

	''' <summary>
	''' Открывает окно выбора каталога. (Использовать только на основном потоке.)
	''' </summary>
	Public Sub ShowDialog()
		_selectedPath = ""
		_DisplayName = ""
		Dim browseInfo As New NativeMethods.BrowseInfo
		Dim malloc As Utils.Shell.IMalloc = ShellComFactory.CreateMalloc()
		Dim destination As IntPtr
		Dim attributes As UInteger

		If RootType = RootKind.Special Then 'обычная папка
			NativeMethods.SHGetFolderLocation(OwnerHandle, CInt(RootFolder), RootPidl, 0, destination)
		Else 'в каком месте надо вызвать папку
			NativeMethods.SHParseDisplayName(RootPath, IntPtr.Zero, destination, 0, attributes)
		End If
		'задаём параметры вызова диалогового окна.
		With browseInfo
			.hwndOwner = OwnerHandle
			.pidlRoot = destination
			.pszDisplayName = New String(" "c, 256)
			.lpszTitle = Title
			.ulFlags = CUInt(Flags)
			.lParam = 0
			.lpfn = New NativeMethods.BrowseCallback(AddressOf OnBrowseCallback)
		End With

		Dim itemId As IntPtr = NativeMethods.SHBrowseForFolder(browseInfo)
		Dim folder As Utils.Shell.IShellFolder = ShellComFactory.CreateDesktopFolder()
		If itemId <> IntPtr.Zero Then 'Cancel returns no item
			_DisplayName = browseInfo.pszDisplayName.ToString()
			Dim strRet As NativeMethods.StrRet
			folder.GetDisplayNameOf(itemId, 32768UI, strRet) 'SHGDN_FORPARSING

			Dim retString As String
			NativeMethods.StrRetToBSTR(strRet, itemId, retString)

			' Store the return value.
			_selectedPath = retString
		End If

		If destination <> IntPtr.Zero Then malloc.Free(destination)
		If itemId <> IntPtr.Zero Then malloc.Free(itemId)

		System.Runtime.InteropServices.Marshal.ReleaseComObject(folder)
		System.Runtime.InteropServices.Marshal.ReleaseComObject(malloc)
	End Sub

	''' <summary>
	''' Показываемое название папки.
	''' </summary>
	Public ReadOnly Property DisplayName() As String
		Get
			Return _DisplayName
		End Get
	End Property
	''' <summary>
	''' Полное имя выбранной папки.
	''' </summary>
	Public ReadOnly Property SelectedDisplayName() As String
		Get
			Return _selectedPath
		End Get
	End Property

	Public Class InitializedEventArgs
		Inherits EventArgs
		''' <summary>
		''' Handle открывающегося окна.
		''' </summary>
		Public ReadOnly Handle As IntPtr
		Public Sub New(ByVal hWnd As IntPtr)
			Me.Handle = hWnd
		End Sub
	End Class
	Public Class UnknownEventArgs
		Inherits EventArgs
		''' <summary>
		''' Handle окна, где происходит событие.
		''' </summary>
		Public ReadOnly Handle As IntPtr
		''' <summary>
		''' Параметр, переданный в сообщение.
		''' </summary>
		Public ReadOnly Data As IntPtr
		Public Sub New(ByVal hWnd As IntPtr, ByVal lParam As IntPtr)
			Me.Handle = hWnd
			Data = lParam
		End Sub
	End Class
	Public Class SelectionChangedEventArgs
		Inherits EventArgs
		''' <summary>
		''' Handle окна, где происходит событие.
		''' </summary>
		Public ReadOnly Handle As IntPtr
		''' <summary>
		''' Выбранный элемент.
		''' </summary>
		Public ReadOnly Pidl As IntPtr
		Public Sub New(ByVal hWnd As IntPtr, ByVal itemPidl As IntPtr)
			Me.Handle = hWnd
			Pidl = itemPidl
		End Sub
	End Class
	Public Class ValidateFailedEventArgs
		Inherits EventArgs
		''' <summary>
		''' Handle окна, в котором произошло событие валидации (выбора).
		''' </summary>
		Public ReadOnly Handle As IntPtr
		''' <summary>
		''' Имя выбранной папки.
		''' </summary>
		Public ReadOnly Path As String
		Public Sub New(ByVal hWnd As IntPtr, ByVal FileName As String)
			Me.Handle = hWnd
			Path = FileName
		End Sub
	End Class

	Public Enum RootKind As Integer
		Special = 0
		Path = 1
	End Enum

	<Flags()> _
	Public Enum BrowseFlags As Integer
		ReturnOnlyFileSystemDirs = 1
		DontGoBelowDomain = 2
		ShowStatusText = 4
		ReturnFileSystemAncestors = 8
		ShowEditBox = 16
		ValidateSelection = 32
		NewDialogStyle = 64
		NewStyleEditBox = 80
		BrowseIncludeUrls = 128
		UseAccessibilityHint = 256
		NoNewFolderButton = 512
		NoTranslateTargets = 1024
		BrowseForComputer = 4096
		BrowseForPrinter = 8192
		BrowseIncludeFiles = 16384
		Shareable = 32768
	End Enum

	Public Enum CallbackMessage As Integer
		Initialized = 1
		SelectionChanged = 2
		ValidateFailedAnsi = 3
		ValidateFailedUnicode = 4
		UnknownCallback = 5
		SetStatusTextAnsi = 1124
		EnableOk = 1125
		SetSelectionAnsi = 1126
		SetSelectionUnicode = 1127
		SetStatusTextUnicode = 1128
		SetOkText = 1129
		SetExpanded = 1130
	End Enum

	Public Delegate Sub InitializedHandler(ByVal sender As FolderBrowser, ByVal args As FolderBrowser.InitializedEventArgs)
	Public Delegate Sub UnknownHandler(ByVal sender As FolderBrowser, ByVal args As FolderBrowser.UnknownEventArgs)
	Public Delegate Sub SelectionChangedHandler(ByVal sender As FolderBrowser, ByVal args As FolderBrowser.SelectionChangedEventArgs)
	Public Delegate Function ValidateFailedHandler(ByVal sender As FolderBrowser, ByVal args As FolderBrowser.ValidateFailedEventArgs) As Integer
End Class
