' Dialog that shows an app's name, version and publisher, with a check box tied to a named boolean
' tweak for that app. The constructor stores the AppInfo, builds the controls, skins them, and
' then localizes the buttons.
Imports Localizator

Public Class TweakInfoPanel

  Public Info As AppInfo

  Public Sub New(ByVal app As AppInfo)
    MyBase.New()
    Info = app
    Me.InitializeComponent()
    Me.OkButton.LookAndFeel.SkinName = StringTable.a(44, 5)
    Me.TweakCheck.Properties.LookAndFeel.SkinName = StringTable.a(56, 4)
    Me.CancelButton.LookAndFeel.SkinName = StringTable.a(25, 1)
    Me.TitleLabel.Text = String.Format(SG.Tr(StringTable.a(44, 5), 1310), New Object(2) {app.Name(), app.Version(), app.Publisher()})
    ' The tweak's name is formed by inserting the app name into a format string.
    Me.TweakCheck.Tweaker = New NamedBooleanTweaker(String.Format(StringTable.a(20, 2), app.Name()))
    Me.TweakCheck.Text = app.Name()
    ' Runs after InitializeComponent, because the buttons it labels must already exist.
    Me.ApplyLocalization()
  End Sub

  Private Sub ApplyLocalization()
    Me.OkButton.Text = SG.Tr(StringTable.a(13, 3), 1236)
    Me.CancelButton.Text = SG.Tr(StringTable.a(56, 4), 1307)
  End Sub

End Class
