Imports System.Runtime.InteropServices

Public Class ShellComFactory
	Public Shared Function CreateMalloc() As Utils.Shell.IMalloc
		Dim ppIMalloc As IntPtr
		NativeMethods.SHGetMalloc(ppIMalloc)
		Dim obj As Object
		obj = Marshal.GetTypedObjectForIUnknown(ppIMalloc,
		ResolveMallocInterfaceType())
		Return CType(obj, Utils.Shell.IMalloc)
	End Function
	Public Shared Function CreateDesktopFolder() As Utils.Shell.IShellFolder
		Dim ppIShellFolder As IntPtr
		NativeMethods.SHGetDesktopFolder(ppIShellFolder)
		Dim folderType As Type
		folderType = ResolveDesktopFolderType()
		Dim obj As Object
		obj = Marshal.GetTypedObjectForIUnknown(
		ppIShellFolder, folderType)
		Return CType(obj, Utils.Shell.IShellFolder)
	End Function
	Public Shared Function ResolveMallocType() As Type
		Dim result As Type
		result = GetType(Utils.Shell.IMalloc)
		Return result
	End Function
	Public Shared Function ResolveMallocInterfaceType() As Type
		Return GetType(Utils.Shell.IMalloc)
	End Function
	Public Shared Function ResolveShellFolderType() As Type
		Return GetType(Utils.Shell.IShellFolder)
	End Function
	Public Shared Function ResolveDesktopFolderType() As Type
		Return GetType(Utils.Shell.IShellFolder)
	End Function
	' Converts an unmanaged interface pointer to a managed IShellFolder.
	Public Shared Function WrapShellFolder(ByVal ppsf As IntPtr) As Utils.Shell.IShellFolder
		Dim T As Type = ResolveShellFolderType()
		Dim obj As Object = Marshal.GetTypedObjectForIUnknown(ppsf, T)
		Return CType(obj, Utils.Shell.IShellFolder)
	End Function
End Class
