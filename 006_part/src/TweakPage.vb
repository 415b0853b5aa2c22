Public Class TweakPage
    Inherits TweakGroup

    Public Sub New()
        MyBase.New(Localizator.SG.Tr(StringTable.a("wKPlpvblrKTs", 4), 1850), New System.Windows.Forms.Control() {TweakControlFactory.a(New BooleanTweakOne), TweakControlFactory.a(New BooleanTweakTwo), TweakControlFactory.a(New BooleanTweakThree), TweakControlFactory.a(New SelectTweakOne), TweakControlFactory.a(New SelectTweakTwo)})
        Me.Enabled = TweakState.a()
    End Sub

End Class
