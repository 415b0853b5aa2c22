Public Class ProgramSwitch
    Implements Interfaces.IBooleanTweaker
    Public ReadOnly Property Title() As String Implements Interfaces.ITweak.Name
        Get
            Return ""
        End Get
    End Property
    Public ReadOnly Property Description() As String Implements Interfaces.ITweak.Description
        Get
            Return ""
        End Get
    End Property
    Public Property Enabled() As Boolean Implements Interfaces.IBooleanTweaker.Value
        Get
            Return RegistryHelper.GetValue(Microsoft.Win32.Registry.CurrentUser, "Control Panel\Accessibility\StickyKeys", "Flags", 0, True)
        End Get
        Set(ByVal Value As Boolean)
            If Value = True Then
                RegistryHelper.SetValue(Microsoft.Win32.Registry.CurrentUser, "Control Panel\Accessibility\StickyKeys", "Flags", 1, Microsoft.Win32.RegistryValueKind.DWord)
            Else
                RegistryHelper.SetValue(Microsoft.Win32.Registry.CurrentUser, "Control Panel\Accessibility\StickyKeys", "Flags", 0, Microsoft.Win32.RegistryValueKind.DWord)
            End If
        End Set
    End Property
End Class
