' A modal dialog takes a current and a new password, checks that neither is blank, and passes both
' to LoginValidator.a. A True result closes it with OK and sets LoginValidator.b. Because the
' constructor is private, callers go through ShowModal. Once the dialog is shown, a background
' thread flashes the view button's text red for about ten seconds, running each change on the UI
' thread.
Imports DevExpress.XtraEditors
Imports Utils

Partial Public Class HelpDialog
    Inherits DialogBase

    Private Sub New()
        Me.InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim tip As ToolTip = New ToolTip(Me.components)
        tip.SetToolTip(Me.viewPasswB, "")
        ' Runs after InitializeComponent, so the localized strings replace any text set in the
        ' designer.
        Me.ApplyTranslations()
    End Sub

    Private Sub ApplyTranslations()
        Me.currPasswLbl.Text = Localizator.SG.Tr("", 1197)
        Me.newPasswLbl.Text = Localizator.SG.Tr("", 1198)
        Me.acceptBtn.Text = Localizator.SG.Tr("", 1077)
        Me.cancelBtn.Text = Localizator.SG.Tr("", 1016)
        Me.viewPasswB.Text = Localizator.SG.Tr("", 1199)
        Me.Text = Localizator.SG.Tr("", 1200)
    End Sub

    Public Shared Function ShowModal() As DialogResult
        Using dialog As New HelpDialog()
            ' The result is OK only after a successful accept; closing any other way leaves it as
            ' Cancel, the default for a modal form closed with Close.
            Return dialog.ShowDialog()
        End Using
    End Function

    Private Sub viewPasswB_Click(sender As Object, e As EventArgs)

        Try
            ' In demo mode only an info message is shown and no process is started.
            If ProductInfo.IsDemoMode Then
                MessageBoxHelper.ShowInfo(Localizator.SG.Tr("", 907))
                Return
            End If
            Process.Start("", "")
        Catch
            ' Any failure to start the process is shown as a warning instead of being thrown.
            MessageBoxHelper.ShowWarning(String.Format(Localizator.SG.Tr("", 1191), ""))
        End Try
    End Sub

    Private Sub cancelBtn_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub

    Private Sub acceptBtn_Click(sender As Object, e As EventArgs)
        ' Trim makes whitespace-only input count as empty, but the untrimmed text is what gets
        ' passed on.
        If Me.currPasswTB.Text.Trim().Length = 0 Then
            MessageBoxHelper.ShowWarning(Localizator.SG.Tr("", 1192))
            Return
        End If

        If Me.newPasswTB.Text.Trim().Length = 0 Then
            MessageBoxHelper.ShowWarning(Localizator.SG.Tr("", 1193))
            Return
        End If

        Try
            ' Only a True result closes the dialog; False leaves it open so the user can try
            ' again.
            If LoginValidator.a(Me.currPasswTB.Text, Me.newPasswTB.Text) Then
                Me.DialogResult = DialogResult.OK
                Me.Close()
                MessageBoxHelper.ShowInfo(String.Format("", Localizator.SG.Tr("", 1194), ""))
                LoginValidator.b = True
            Else
                Dim errMessage As String = String.Format(Localizator.SG.Tr("", 1195), "", "")
                MessageBoxHelper.ShowWarning(Localizator.SG.Tr("", 1196) + errMessage)
            End If
        Catch ex As Exception
            ' Validator exceptions are logged and swallowed, so the dialog stays open with no
            ' message.
            ErrorLogger.LogToEventLog(ex)
        End Try
    End Sub

    Private Sub HelpDialog_Shown(sender As Object, e As EventArgs)
        ' A background thread keeps the blink loop off the UI thread and does not keep the process
        ' alive at exit.
        Dim th As New Threading.Thread(AddressOf Me.BlinkViewButton)
        th.IsBackground = True
        th.Start()
    End Sub

    Private Sub BlinkViewButton()
        Try
            Dim mi As MethodInvoker = Nothing
            Dim r As Integer
            Dim _savedColor As Color = SystemColors.ControlText
            ' Invoke is synchronous, so the original color is captured before the first toggle.
            MyBase.Invoke(New MethodInvoker(
                Sub()
                    _savedColor = Me.viewPasswB.ForeColor
                End Sub))

            ' There are 20 passes 500 ms apart, about 10 seconds and ten red/original cycles. The
            ' even count ends on the original color.
            For r = 0 To 19

                If MyBase.IsHandleCreated AndAlso Not MyBase.IsDisposed Then
                    If mi Is Nothing Then
                        mi = New MethodInvoker(
                            Sub()
                                Me.viewPasswB.ForeColor = If(Me.viewPasswB.ForeColor = Color.Red, _savedColor, Color.Red)
                            End Sub)
                    End If
                    MyBase.Invoke(mi)
                End If
                ' Stops once the form is disposed; an Invoke on a disposed form would throw, and
                ' the Catch ignores that.
                If MyBase.IsDisposed Then Exit For
                Threading.Thread.Sleep(500)
            Next
        Catch ex As Exception
            ErrorLogger.IgnoreError(ex)
        End Try
    End Sub

End Class
