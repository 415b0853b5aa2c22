''' <summary>
''' Tells, on closing, how many days of the trial are left
''' </summary>
Public Class TrialDialog
    Inherits DialogBase

    Public Sub New(ByVal message As String)
        Dim messageLabel As New Label()
        messageLabel.Text = message
        messageLabel.Dock = DockStyle.Fill
        messageLabel.TextAlign = ContentAlignment.MiddleCenter
        Dim okButton As New Button()
        okButton.Text = Localizator.SG.Tr("OK", 1011)
        okButton.DialogResult = DialogResult.OK
        okButton.Dock = DockStyle.Bottom
        ContentPanel.Controls.Add(messageLabel)
        ContentPanel.Controls.Add(okButton)
        AcceptButton = okButton
        Text = ProductInfo.FullProductName
    End Sub
End Class
