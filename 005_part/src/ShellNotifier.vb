' Wraps the shell32 SHChangeNotify function so managed code can tell the Windows shell that file
' associations changed; NotifyAssociationChanged sends that event with no items.
Imports System.Runtime.InteropServices

Friend Class ShellNotifier
    <DllImport("shell32.dll", EntryPoint:="SHChangeNotify", CharSet:=CharSet.Auto)>
    Public Shared Sub SHChangeNotify(wEventId As UInteger, uFlags As UInteger, dwItem1 As IntPtr, dwItem2 As IntPtr)
    End Sub

    Public Shared Sub NotifyAssociationChanged()
        ' An association-changed event carries no items, so both pointers are IntPtr.Zero and the
        ' flag is IdList (0).
        SHChangeNotify(ShellChangeEvent.AssociationChanged, ShellChangeFlags.IdList, IntPtr.Zero, IntPtr.Zero)
    End Sub

    Public Enum ShellChangeEvent As UInteger
        AllEvents = &H7FFFFFFF
        AssociationChanged = &H8000000
        AttributesChanged = &H800
        ItemCreated = &H2
        ItemDeleted = &H4
        ''' <summary>
        ''' &amp;H2381F combines ItemRenamed through DirectoryRemoved (&amp;H1F) with
        ''' AttributesChanged, DirectoryUpdated, ItemUpdated and RenameFolder.
        ''' </summary>
        ItemEventsMask = &H2381F
        DriveAdded = &H100
        DriveAddedGui = &H10000
        DriveRemoved = &H80
        ExtendedEvent = &H4000000
        FreeSpace = &H40000
        CombinedEventsMask = &HC0581E0
        ''' <summary>
        ''' The UI suffix keeps the literal unsigned; plain &amp;H80000000 is a negative Integer.
        ''' </summary>
        Interrupt = &H80000000UI
        MediaInserted = &H20
        MediaRemoved = &H40
        DirectoryCreated = &H8
        NetShare = &H200
        NetUnshare = &H400
        RenameFolder = &H20000
        ItemRenamed = &H1
        DirectoryRemoved = &H10
        ServerDisconnect = &H4000
        DirectoryUpdated = &H1000
        ImageUpdated = &H8000
        ItemUpdated = &H2000
    End Enum

    Public Enum ShellChangeFlags As UInteger
        DWordValue = &H3
        FlushPending = &H1000
        FlushNoWait = &H2000
        IdList = &H0
        PathAnsi = &H1
        PathUnicode = &H5
        PrinterAnsi = &H2
        PrinterUnicode = &H6
        TypeMask = &HFF
    End Enum
End Class
