''' <summary>
''' Shows the details of an error that the user chose to report, to copy into a report
''' </summary>
Public Class ErrorReportForm
    Inherits Form

    Public Sub New(ByVal source As String, ByVal err As Exception, ByVal message As String)
        Dim details As New TextBox()
        details.Multiline = True
        details.ReadOnly = True
        details.ScrollBars = ScrollBars.Both
        details.Dock = DockStyle.Fill
        details.Text = message & Environment.NewLine & Environment.NewLine & err.ToString()
        Dim closeButton As New Button()
        closeButton.Text = "OK"
        closeButton.Dock = DockStyle.Bottom
        closeButton.DialogResult = DialogResult.OK
        Controls.Add(details)
        Controls.Add(closeButton)
        AcceptButton = closeButton
        Text = source
        Size = New Size(520, 360)
        StartPosition = FormStartPosition.CenterParent
    End Sub
End Class
