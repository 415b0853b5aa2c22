' Forwards taskbar progress state and value for a window to a single shared ITaskbarList3, created
' and initialised on first use. On systems below version 6.1, both public methods do nothing.
Imports System.Runtime.InteropServices
#Region "Progress Class"
Public Module TaskbarProgress
#Region "API Functions"
	Private _taskbarList As Utils.ITaskbarList3
	Private ReadOnly Property TaskbarList As Utils.ITaskbarList3
		Get
			' Double-checked creation: the inner test stops a thread that waited on the lock from
			' creating a second instance, and the field is set only after HrInit has been called.
			If _taskbarList Is Nothing Then
				SyncLock GetType(TaskbarProgress)
					If _taskbarList Is Nothing Then
						' Create taskbar list
						Dim created As Utils.ITaskbarList3 = DirectCast(New Utils.CTaskbarList(), Utils.ITaskbarList3)
						' Initialize taskbar list
						created.HrInit()
						_taskbarList = created
					End If
				End SyncLock
			End If
			Return _taskbarList
		End Get
	End Property
	<DllImport("user32.dll", CharSet:=CharSet.Auto)> _
	Friend Function SendMessage(ByVal hWnd As IntPtr, ByVal wMsg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
	End Function

#End Region
	''' <summary>
	''' Поддерживается в Windows 7, но при старшей версии тоже работает!.
	''' Просто проверяем версию операционки...
	''' </summary>
	Private ReadOnly Property IsWin7Supported() As Boolean
		Get
			' Version 6.1, any later 6.x, and any major version above 6 pass, so 6.0 gives False
			' and 10.0 gives True.
			Return (OS.Version.Major = 6 AndAlso OS.Version.Minor >= 1) OrElse OS.Version.Major > 6
		End Get
	End Property
	''' <summary>
	''' Задаём статус прогрессбара.
	''' </summary>
	Public Sub SetProgressState(ByVal hWnd As IntPtr, ByVal eState As ProgressState)
		If IsWin7Supported Then
			TaskbarProgress.TaskbarList.SetProgressState(hWnd, eState)
		End If
	End Sub
	Public Sub SetProgressValue(ByVal hWnd As IntPtr, ByVal iCurValue As ULong, ByVal iMaxValue As ULong)
		If IsWin7Supported Then
			TaskbarProgress.TaskbarList.SetProgressValue(hWnd, iCurValue, iMaxValue)
		End If
	End Sub
	Private ReadOnly OS As System.OperatingSystem = System.Environment.OSVersion
End Module
#End Region
