''' <summary>
''' Turns bit 0 of the per-user StickyKeys Flags value on or off and keeps its other bits. It reads
''' the number, ORs in or masks out 1, and writes the result back as decimal text.
''' </summary>
Public Class StickyKeysTweak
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
            ' A missing value reads as 0, so the tweak shows off. Stored text must parse as a
            ' whole number, or Convert.ToInt32 throws.
            Return (Convert.ToInt32(RegistryHelper.GetValue(Microsoft.Win32.Registry.CurrentUser, "Control Panel\Accessibility\StickyKeys", "Flags", 0)) And 1) <> 0
        End Get
        Set(ByVal Value As Boolean)
            ' A read-modify-write. For example, a stored "510" becomes "511" when turned on, and
            ' "511" becomes "510" when turned off.
            Dim flags As Integer = Convert.ToInt32(RegistryHelper.GetValue(Microsoft.Win32.Registry.CurrentUser, "Control Panel\Accessibility\StickyKeys", "Flags", 0))
            If Value Then
                ' The String kind stores the Integer as its decimal text, the same form the getter
                ' parses back.
                RegistryHelper.SetValue(Microsoft.Win32.Registry.CurrentUser, "Control Panel\Accessibility\StickyKeys", "Flags", flags Or 1, Microsoft.Win32.RegistryValueKind.String)
            Else
                RegistryHelper.SetValue(Microsoft.Win32.Registry.CurrentUser, "Control Panel\Accessibility\StickyKeys", "Flags", flags And Not 1, Microsoft.Win32.RegistryValueKind.String)
            End If
        End Set
    End Property
End Class
