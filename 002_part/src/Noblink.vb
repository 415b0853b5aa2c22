''' <summary>
''' The check box that stops the text cursor from blinking
''' </summary>
Public Class Noblink
    Inherits OptionCheckEdit

    Public Sub New()
        Dim tweak As New CursorBlinkOff()
        Text = tweak.Title
        Tweaker = tweak
        SettingsPersistence.RegisterRestorable(Me)
    End Sub

    Private Class CursorBlinkOff
        Inherits RegistryValueTweak

        Public Sub New()
            MyBase.New("Text cursor does not blink", 2714, "The text cursor stays lit instead of blinking", 2715, _
                       Microsoft.Win32.Registry.CurrentUser, "Control Panel\Desktop", "CursorBlinkRate", "-1", "530", Microsoft.Win32.RegistryValueKind.String)
        End Sub
    End Class
End Class
