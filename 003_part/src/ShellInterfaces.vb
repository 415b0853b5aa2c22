Imports System.Runtime.InteropServices

Namespace Utils.Shell
    <ComImport(), Guid("00000002-0000-0000-C000-000000000046"), InterfaceType(ComInterfaceType.InterfaceIsIUnknown)> _
    Public Interface IMalloc
        <PreserveSig()> Function Alloc(ByVal cb As UInteger) As IntPtr
        <PreserveSig()> Function Realloc(ByVal pv As IntPtr, ByVal cb As UInteger) As IntPtr
        <PreserveSig()> Sub Free(ByVal pv As IntPtr)
    End Interface

    <ComImport(), Guid("000214E6-0000-0000-C000-000000000046"), InterfaceType(ComInterfaceType.InterfaceIsIUnknown)> _
    Public Interface IShellFolder
        <PreserveSig()> Function ParseDisplayName(ByVal hwnd As IntPtr, ByVal pbc As IntPtr, <MarshalAs(UnmanagedType.LPWStr)> ByVal pszDisplayName As String, ByRef pchEaten As UInteger, ByRef ppidl As IntPtr, ByRef pdwAttributes As UInteger) As Integer
        <PreserveSig()> Function EnumObjects(ByVal hwnd As IntPtr, ByVal grfFlags As Integer, ByRef ppenumIDList As IntPtr) As Integer
        <PreserveSig()> Function BindToObject(ByVal pidl As IntPtr, ByVal pbc As IntPtr, ByRef riid As Guid, ByRef ppv As IntPtr) As Integer
        <PreserveSig()> Function BindToStorage(ByVal pidl As IntPtr, ByVal pbc As IntPtr, ByRef riid As Guid, ByRef ppv As IntPtr) As Integer
        <PreserveSig()> Function CompareIDs(ByVal lParam As IntPtr, ByVal pidl1 As IntPtr, ByVal pidl2 As IntPtr) As Integer
        <PreserveSig()> Function CreateViewObject(ByVal hwndOwner As IntPtr, ByRef riid As Guid, ByRef ppv As IntPtr) As Integer
        <PreserveSig()> Function GetAttributesOf(ByVal cidl As UInteger, ByVal apidl As IntPtr, ByRef rgfInOut As UInteger) As Integer
        <PreserveSig()> Function GetUIObjectOf(ByVal hwndOwner As IntPtr, ByVal cidl As UInteger, ByVal apidl As IntPtr, ByRef riid As Guid, ByVal rgfReserved As IntPtr, ByRef ppv As IntPtr) As Integer
        <PreserveSig()> Function GetDisplayNameOf(ByVal pidl As IntPtr, ByVal uFlags As UInteger, ByRef pName As NativeMethods.StrRet) As Integer
    End Interface
End Namespace

Namespace Utils
    <ComImport(), Guid("EA1AFB91-9E28-4B86-90E9-9E9F8A5EEFAF"), InterfaceType(ComInterfaceType.InterfaceIsIUnknown)> _
    Public Interface ITaskbarList3
        Sub HrInit()
        Sub AddTab(ByVal hwnd As IntPtr)
        Sub DeleteTab(ByVal hwnd As IntPtr)
        Sub ActivateTab(ByVal hwnd As IntPtr)
        Sub SetActiveAlt(ByVal hwnd As IntPtr)
        Sub MarkFullscreenWindow(ByVal hwnd As IntPtr, <MarshalAs(UnmanagedType.Bool)> ByVal fFullscreen As Boolean)
        Sub SetProgressValue(ByVal hwnd As IntPtr, ByVal ullCompleted As ULong, ByVal ullTotal As ULong)
        Sub SetProgressState(ByVal hwnd As IntPtr, ByVal tbpFlags As ProgressState)
    End Interface

    <ComImport(), Guid("56FDF344-FD6D-11D0-958A-006097C9A090"), ClassInterface(ClassInterfaceType.None)> _
    Public Class CTaskbarList
    End Class
End Namespace

''' <summary>
''' Taskbar progress states (TBPF values)
''' </summary>
Public Enum ProgressState As Integer
    NoProgress = 0
    Indeterminate = 1
    Normal = 2
    [Error] = 4
    Paused = 8
End Enum
