' Runs shell copy, move, delete or rename operations: callers set the public fields and call
' Execute, which packs both path arrays into unmanaged double-null-terminated lists, calls
' SHFileOperation, frees the buffers and sends a change notification. DeleteFile is a separate
' shared shortcut through the Visual Basic file-system helpers.
Imports System.Runtime.InteropServices

Public Class FileOperation
	Private Const FO_DELETE As Integer = 3
	Private Const FOF_ALLOWUNDO As Integer = 64
	Private Const FOF_NOCONFIRMATION As Integer = 16

	Public [Function] As FileFunction = FileFunction.Copy
	Public OwnerHandle As IntPtr = IntPtr.Zero
	''' <summary>
	''' The default combination is 1 + 64 + 8192 + 16384 = 24641. Execute narrows Flags with
	''' CUShort, which can hold every member here, because the largest member, 32768, and the full
	''' set, 65535, both fit in 16 bits.
	''' </summary>
	Public Flags As FileOperationFlags = FileOperationFlags.MultiDestinationFiles Or FileOperationFlags.AllowUndo Or FileOperationFlags.NoConnectedElements Or FileOperationFlags.WantNukeWarning
	Public Title As String = ""
	Public SourcePaths As String()
	Public DestinationPaths As String()

	Public Shared Sub DeleteFile(ByVal fileName As String, ByVal sendToRecycleBin As Boolean)
		Microsoft.VisualBasic.FileIO.FileSystem.DeleteFile(fileName, Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, If(sendToRecycleBin, Microsoft.VisualBasic.FileIO.RecycleOption.SendToRecycleBin, Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently))
	End Sub

	Public Function Execute() As Boolean
		Dim info As New NativeMethods.FileOperationInfo
		info.hwnd = OwnerHandle
		info.wFunc = CUInt([Function])
		Dim sources As String = JoinPaths(SourcePaths)
		Dim destinations As String = JoinPaths(DestinationPaths)
		info.pFrom = Marshal.StringToHGlobalUni(sources)
		info.pTo = Marshal.StringToHGlobalUni(destinations)
		info.fFlags = CUShort(Flags)
		info.lpszProgressTitle = Title
		info.fAnyOperationsAborted = 0
		info.hNameMappings = IntPtr.Zero
		Dim result As Integer = NativeMethods.SHFileOperation(info)
		' The shell reads both buffers during the call, so they are freed only after
		' SHFileOperation returns.
		Marshal.FreeHGlobal(info.pFrom)
		Marshal.FreeHGlobal(info.pTo)
		' This is sent after every call, success or not, so the shell is told of changes even
		' after a failed or partial operation.
		NativeMethods.SHChangeNotify(CUInt(ChangeNotifyEvent.AllEvents), 3UI, IntPtr.Zero, IntPtr.Zero)
		' Execute returns True only when SHFileOperation returns zero and fAnyOperationsAborted,
		' zeroed before the call, is still zero.
		If result <> 0 Then
			Return False
		End If
		If info.fAnyOperationsAborted <> 0 Then
			Return False
		End If
		Return True
	End Function

	''' <summary>
	''' Builds the list format the shell expects: each path followed by a null, then one more null,
	''' so {"a","b"} gives a, null, b, null, null. A Nothing array gives an empty string.
	''' </summary>
	Private Function JoinPaths(ByVal paths As String()) As String
		Dim result As String = ""
		If paths Is Nothing Then
			Return ""
		End If
		For i As Integer = 0 To paths.Length - 1
			result = result & paths(i) & ControlChars.NullChar
		Next
		result = result & ControlChars.NullChar
		Return result
	End Function

	Public Enum FileFunction As Integer
		Move = 1
		Copy = 2
		Delete = 3
		Rename = 4
	End Enum

	<Flags()> _
	Public Enum FileOperationFlags As Integer
		MultiDestinationFiles = 1
		ConfirmMouse = 2
		Silent = 4
		RenameOnCollision = 8
		NoConfirmation = 16
		WantMappingHandle = 32
		AllowUndo = 64
		FilesOnly = 128
		SimpleProgress = 256
		NoConfirmMkdir = 512
		NoErrorUi = 1024
		NoCopySecurityAttributes = 2048
		NoRecursion = 4096
		NoConnectedElements = 8192
		WantNukeWarning = 16384
		NoRecurseReparse = 32768
	End Enum

	<Flags()> _
	Public Enum ChangeNotifyEvent As UInteger
		RenameItem = 1UI
		Create = 2UI
		ItemDelete = 4UI
		MakeDirectory = 8UI
		RemoveDirectory = 16UI
		MediaInserted = 32UI
		MediaRemoved = 64UI
		DriveRemoved = 128UI
		DriveAdded = 256UI
		NetShare = 512UI
		NetUnshare = 1024UI
		Attributes = 2048UI
		Update = 4096UI
		UpdateDir = 8192UI
		UpdateItem = 16384UI
		ServerDisconnect = 32768UI
		UpdateImage = 65536UI
		DriveAddedGui = 131072UI
		FreeSpace = 262144UI
		ExtendedEvent = 67108864UI
		ExtendedEventAlt = 134217728UI
		CommonEvents = 145439UI
		SystemEvents = 201687520UI
		AllEvents = 2147483647UI
		InterruptEvents = 2147483648UI
	End Enum

	Public Enum OperationResult As Integer
		Succeeded = 0
		Aborted = 1
		Cancelled = 2
		Failed = 3
		Pending = 5
		[Partial] = 6
		Unknown = 255
		Reserved = 4096
		Extended = 8192
	End Enum
End Class
