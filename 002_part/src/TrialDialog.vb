''' <summary>
''' Tells, on closing, how many days of the trial are left
''' </summary>
Public Class TrialDialog
    Inherits DialogBase

    Public Sub New(ByVal message As String)
        Dim text As New Label()
        text.Text = message
        text.Dock = DockStyle.Fill
        text.TextAlign = ContentAlignment.MiddleCenter
        Dim okButton As New Button()
        okButton.Text = Localizator.SG.Tr("OK", 1011)
        okButton.DialogResult = DialogResult.OK
        okButton.Dock = DockStyle.Bottom
        b.Controls.Add(text)
        b.Controls.Add(okButton)
        AcceptButton = okButton
        Text = ProductInfo.FullProductName
    End Sub
End Class
