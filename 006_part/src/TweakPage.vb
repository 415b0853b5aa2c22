Public Class TweakPage
    Inherits ConfigEntry

    Public Sub New()
        MyBase.New(Localizator.SG.Tr(StringTable.a("wKPlpvblrKTs", 4), 1850), New System.Windows.Forms.Control() {ControlFactory.GenBool(New BooleanTweakOne), ControlFactory.GenBool(New BooleanTweakTwo), ControlFactory.GenBool(New BooleanTweakThree), ControlFactory.GenSelect(New SelectTweakOne), ControlFactory.GenSelect(New SelectTweakTwo)})
        Me.Enabled = OsDetector.IsWindowsVista()
    End Sub

End Class
