''' <summary>
''' Runs work on the calling (UI) thread behind a small window that shows a wait message
''' </summary>
Public Class AppState
    Public Shared Sub RunWithMessage(ByVal owner As Form, ByVal message As String, ByVal work As MethodInvoker)
        Using wait As New Form()
            Dim text As New Label()
            text.Text = message
            text.Dock = DockStyle.Fill
            text.TextAlign = ContentAlignment.MiddleCenter
            wait.Controls.Add(text)
            wait.FormBorderStyle = FormBorderStyle.FixedToolWindow
            wait.ControlBox = False
            wait.ShowInTaskbar = False
            wait.StartPosition = FormStartPosition.CenterScreen
            wait.Size = New Size(320, 90)
            wait.Show(owner)
            wait.Refresh()
            Cursor.Current = Cursors.WaitCursor
            Try
                work.Invoke()
            Finally
                Cursor.Current = Cursors.Default
            End Try
        End Using
    End Sub
End Class
