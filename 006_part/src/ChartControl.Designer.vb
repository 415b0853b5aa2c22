Partial Class ChartControl
    Inherits System.Windows.Forms.UserControl

    Private components As System.ComponentModel.IContainer

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso (components IsNot Nothing) Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private Sub InitializeComponent()
        Me.SuspendLayout()
        '
        'TemperatureMonitor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DoubleBuffered = True
        Me.Name = "TemperatureMonitor"
        Me.Size = New System.Drawing.Size(410, 248)
        AddHandler Me.Paint, New System.Windows.Forms.PaintEventHandler(AddressOf Me.ChartControl_Paint)
        AddHandler Me.Click, New System.EventHandler(AddressOf Me.ChartControl_Click)
        Me.ResumeLayout(False)

    End Sub
End Class
