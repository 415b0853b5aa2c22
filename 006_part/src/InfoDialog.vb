Public Class InfoDialog

    Public Sub New()
        InitializeComponent()
        pictureBox.Image = ImageResources.b("AI.jpg")
        If ServiceFlags.s Then
            pictureBox.Image = ImageResources.b("AI_old.jpg")
        End If
        optionCheckEdit.b = New NamedBooleanTweaker("configF", False)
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
