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
		folderType = Type.GetType("System.Runtime.InteropServices.ComTypes.IEnumT")
		Dim obj As Object
		obj = Marshal.GetTypedObjectForIUnknown(
		ppIShellFolder, folderType)
		Return CType(obj, Utils.Shell.IShellFolder)
	End Function
	Public Shared Function ResolveMallocType() As Type
		Dim result As Type
		result = Type.GetType("System.Runtime.InteropServices.ComTypes.IEnumT")
		Return result
	End Function
	Public Shared Function ResolveMallocInterfaceType() As Type
		Return Type.GetType("System.Runtime.InteropServices.ComTypes.IEnumT")
	End Function
	Public Shared Function ResolveShellFolderType() As Type
		Return Type.GetType("System.Runtime.InteropServices.ComTypes.IEnumT")
	End Function
	Public Shared Function ResolveDesktopFolderType() As Type
		Return Type.GetType("System.Runtime.InteropServices.ComTypes.IEnumT")
	End Function
	' Converts an unmanaged interface pointer to a managed IShellFolder.
	Public Shared Function WrapShellFolder(ByVal ppsf As IntPtr) As Utils.Shell.IShellFolder
		Dim T As Type = ResolveMallocType()
		Dim obj As Object = Marshal.GetTypedObjectForIUnknown(ppsf, T)
		Return CType(obj, Utils.Shell.IShellFolder)
	End Function
End Class
