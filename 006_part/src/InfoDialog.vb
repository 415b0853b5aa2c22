''' <summary>
''' Settings dialog that shows an image, exposes a check box bound to the "configF" option, and
''' localizes its captions.
''' </summary>
Public Class InfoDialog

    Public Sub New()
        InitializeComponent()
        pictureBox.Image = ResourceImages.GetImage("AI.jpg")
        ' Assigned after the default image, so demo mode replaces it.
        If ProductInfo.IsDemoMode Then
            pictureBox.Image = ResourceImages.GetImage("AI_old.jpg")
        End If
        ' Same name and default that ChartControl reads when painting.
        optionCheckEdit.Tweaker = New NamedBooleanTweaker("configF", False)
        ApplyLocalization()
    End Sub

    Public Sub ApplyLocalization()
        okButton.Text = Localizator.SG.Tr("OK", 1011)
        optionCheckEdit.Properties.Caption = Localizator.SG.Tr("BT_CF_FC", 1387)
        Text = Localizator.SG.Tr("TemperatureSettings", 1388)
    End Sub

    Private Sub okButton_Click(ByVal sender As Object, ByVal e As EventArgs)
        Close()
    End Sub
End Class
