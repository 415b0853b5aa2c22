''' <summary>
''' The on-off tweaks of the Explorer page, one function each
''' </summary>
Public Module SystemTweaks
    Public Function ExplorerDetailSaver() As Interfaces.IBooleanTweaker
        Return New ExplorerDetailSaverTweak()
    End Function

    Public Function NoCacheThumbPhoto() As Interfaces.IBooleanTweaker
        Return New NoCacheThumbPhotoTweak()
    End Function

    Public Function FullScreenContMenu_NoHook() As Interfaces.IBooleanTweaker
        Return New FullScreenContMenuNoHookTweak()
    End Function

    Public Function NoBorderPadding() As Interfaces.IBooleanTweaker
        Return New NoBorderPaddingTweak()
    End Function

    Public Function WinVerEx() As Interfaces.IBooleanTweaker
        Return New WinVerExTweak()
    End Function

    Private Class ExplorerDetailSaverTweak
        Inherits RegistryValueTweak
        Public Sub New()
            MyBase.New("Remember the view of more folders", 2706, "Explorer keeps the view settings of 10000 folders instead of 5000", 2707, _
                       Microsoft.Win32.Registry.CurrentUser, "Software\Classes\Local Settings\Software\Microsoft\Windows\Shell", "BagMRU Size", 10000, 5000)
        End Sub
    End Class

    Private Class NoCacheThumbPhotoTweak
        Inherits RegistryValueTweak
        Public Sub New()
            MyBase.New("Do not cache thumbnails", 2708, "Explorer writes no thumbnail cache files (thumbs.db) for pictures", 2709, _
                       Microsoft.Win32.Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "DisableThumbnailCache", 1, 0)
        End Sub
    End Class

    Private Class NoBorderPaddingTweak
        Inherits RegistryValueTweak
        Public Sub New()
            MyBase.New("No padding around window borders", 2710, "Window borders get no added blank width", 2711, _
                       Microsoft.Win32.Registry.CurrentUser, "Control Panel\Desktop\WindowMetrics", "PaddedBorderWidth", "0", "-60", Microsoft.Win32.RegistryValueKind.String)
        End Sub
    End Class

    Private Class WinVerExTweak
        Inherits RegistryValueTweak
        Public Sub New()
            MyBase.New("Show the Windows version on the desktop", 2712, "The desktop shows the Windows version and build in a corner", 2713, _
                       Microsoft.Win32.Registry.CurrentUser, "Control Panel\Desktop", "PaintDesktopVersion", 1, 0)
        End Sub
    End Class

    ''' <summary>
    ''' The full context menu at once: an empty server for the new context menu's handler keeps it from hooking in;
    ''' off deletes that handler's key
    ''' </summary>
    Private Class FullScreenContMenuNoHookTweak
        Implements Interfaces.IBooleanTweaker
        Private Const ClassesKey As String = "Software\Classes\CLSID"
        Private Const HandlerKey As String = "{86ca1aa0-34aa-4e8b-a509-50c905bae2a2}"
        Public ReadOnly Property Title() As String Implements Interfaces.ITweak.Name
            Get
                Return Localizator.SG.Tr("Full context menu at once", 2714)
            End Get
        End Property
        Public ReadOnly Property Description() As String Implements Interfaces.ITweak.Description
            Get
                Return Localizator.SG.Tr("Explorer shows the full context menu without the short menu first", 2715)
            End Get
        End Property
        Public Property Enabled() As Boolean Implements Interfaces.IBooleanTweaker.Value
            Get
                Return RegistryHelper.GetValue(Microsoft.Win32.Registry.CurrentUser, ClassesKey & "\" & HandlerKey & "\InprocServer32", "", Nothing) IsNot Nothing
            End Get
            Set(ByVal value As Boolean)
                If value Then
                    RegistryHelper.SetValue(Microsoft.Win32.Registry.CurrentUser, ClassesKey & "\" & HandlerKey & "\InprocServer32", "", "", Microsoft.Win32.RegistryValueKind.String)
                Else
                    RegistryHelper.DeleteSubKey(Microsoft.Win32.Registry.CurrentUser, ClassesKey, HandlerKey)
                End If
            End Set
        End Property
    End Class
End Module
