' Obtains the shell's allocator and desktop folder through SHGetMalloc and SHGetDesktopFolder, and
' wraps each returned pointer as a typed managed COM object with GetTypedObjectForIUnknown.
' FolderBrowser.ShowDialog releases both wrappers after use with Marshal.ReleaseComObject.
Imports System.Runtime.InteropServices

Public Class ShellComFactory
	Public Shared Function CreateMalloc() As Utils.Shell.IMalloc
		Dim ppIMalloc As IntPtr
		NativeMethods.SHGetMalloc(ppIMalloc)
		Return CType(Marshal.GetTypedObjectForIUnknown(ppIMalloc, ResolveMallocInterfaceType()), Utils.Shell.IMalloc)
	End Function
	Public Shared Function CreateDesktopFolder() As Utils.Shell.IShellFolder
		Dim ppIShellFolder As IntPtr
		NativeMethods.SHGetDesktopFolder(ppIShellFolder)
		Return CType(Marshal.GetTypedObjectForIUnknown(ppIShellFolder, ResolveDesktopFolderType()), Utils.Shell.IShellFolder)
	End Function
	''' <summary>
	''' Each Resolve pair returns the same interface type, so either member of a pair gives the same
	''' result.
	''' </summary>
	Public Shared Function ResolveMallocType() As Type
		Return GetType(Utils.Shell.IMalloc)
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
		Return CType(Marshal.GetTypedObjectForIUnknown(ppsf, ResolveShellFolderType()), Utils.Shell.IShellFolder)
	End Function
End Class
