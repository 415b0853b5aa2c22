''' <summary>
''' Builds a settings page that passes a translated title and five controls (three on/off toggles,
''' two choice lists) to ConfigEntry, and enables it only when OsDetector.IsWindowsVista returns
''' true.
''' </summary>
Public Class TweakPage
    Inherits ConfigEntry

    Public Sub New()
        MyBase.New(Localizator.SG.Tr(StringTable.a("wKPlpvblrKTs", 4), 1850), New System.Windows.Forms.Control() {ControlFactory.GenBool(New DwmCompositionTweak), ControlFactory.GenBool(New DynamicDaylightTimeDisabledTweak), ControlFactory.GenBool(New WaitToKillServiceTimeoutTweak), ControlFactory.GenSelect(New StartupDelayChoice), ControlFactory.GenSelect(New WaitToKillServiceTimeoutChoice)})
        Me.Enabled = OsDetector.IsWindowsVista()
    End Sub

End Class
