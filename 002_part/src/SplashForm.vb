''' <summary>
''' Modal splash window that runs a caller's work item on a thread-pool thread while it is on screen
''' and closes when the work ends. The Shown handler starts the work, so it begins only once the
''' dialog is visible, and ShowDialog blocks the caller until the dialog closes. If the work throws,
''' the splash closes before the parent form shows the error.
''' </summary>
Public NotInheritable Class SplashForm
    Private _progress As Integer
    Private ReadOnly _background As Image

    Public Sub New()
        InitializeComponent()
        Me.ShowInTaskbar = False
        _background = New Bitmap(System.Reflection.Assembly.GetEntryAssembly().GetManifestResourceStream(StringDecoder.Decode("Æ¦ÍE\¼,±Äæ   ", 7)))
        Me.Text = String.Format(Localizator.SG.Tr(StringDecoder.Decode("ÃÉÍEW©<¸Ãã­óî   ", 3), 1174) & StringDecoder.Decode("", 0))
        Me.titleLabel.Text = String.Format(Localizator.SG.Tr(StringDecoder.Decode("ÍÁÀF^÷=·ìà¦­óíè", 5), 1175), StringDecoder.Decode("Í®ÀIi<½â¢   ", 6), StringDecoder.Decode("üÅÀF^ÚG¤¼ÞÅ§¨­óíè   ", 7))
        ' This shared Control setting turns off cross-thread checks for the whole process, so the
        ' Progress setter can touch the bar from the worker thread.
        CheckForIllegalCrossThreadCalls = False
    End Sub

    Public Sub ShowWhileRunning(ByVal parentForm As Form, ByVal workItem As Action)
        Dim runDelegate As Action = Sub()
                                        Try
                                            workItem.Invoke()
                                        Catch exception As Exception
                                            Invoke(New MethodInvoker(AddressOf Close))
                                            parentForm.Invoke(New MethodInvoker(Sub() ErrorLogger.ShowErrorDialog(StringDecoder.Decode("È°­ÍE°f·üÅÔÎªæ   ", 7), exception)))
                                        End Try
                                    End Sub
        AddHandler Shown, Sub(ByVal sender As Object, ByVal args As EventArgs)
                              runDelegate.BeginInvoke(AddressOf OnWorkCompleted, Nothing)
                          End Sub
        ShowDialog(parentForm)
    End Sub

    Private Sub OnWorkCompleted(ByVal result As IAsyncResult)
        If IsDisposed OrElse Disposing Then Return
        If InvokeRequired Then
            Invoke(New MethodInvoker(Sub() OnWorkCompleted(result)))
        ElseIf Visible Then
            Close()
        End If
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        MyBase.OnPaint(e)
        e.Graphics.DrawImage(_background, 0, 0)
    End Sub

    Public Property Progress As Integer
        Get
            Return _progress
        End Get
        Set(ByVal value As Integer)
            Console.WriteLine(StringDecoder.Decode("ÍÁÀYjº!·ÅÎá«­óíè   ", 2), value)
            _progress = value
            ' This throws if value lies outside the bar's Minimum to Maximum range, and by then
            ' _progress has already changed.
            progressBar.Value = value
            Application.DoEvents()
        End Set
    End Property
End Class
