Partial Class SplashForm
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer
    Private progressBar As System.Windows.Forms.ProgressBar
    Private titleLabel As System.Windows.Forms.Label
    Private versionLabel As System.Windows.Forms.Label

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private Sub InitializeComponent()
        Me.progressBar = New System.Windows.Forms.ProgressBar()
        Me.titleLabel = New System.Windows.Forms.Label()
        Me.versionLabel = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'ProgressBar1
        '
        Me.progressBar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.progressBar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.progressBar.Location = New System.Drawing.Point(0, 97)
        Me.progressBar.Name = "ProgressBar1"
        Me.progressBar.Size = New System.Drawing.Size(420, 3)
        Me.progressBar.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.progressBar.TabIndex = 12
        '
        'Label1
        '
        Me.titleLabel.AutoSize = True
        Me.titleLabel.BackColor = System.Drawing.Color.Transparent
        Me.titleLabel.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.titleLabel.ForeColor = System.Drawing.Color.White
        Me.titleLabel.Location = New System.Drawing.Point(43, 20)
        Me.titleLabel.Name = "Label1"
        Me.titleLabel.Size = New System.Drawing.Size(227, 22)
        Me.titleLabel.TabIndex = 13
        Me.titleLabel.Text = "Enhance My Xbox 360 v8"
        '
        'Label2
        '
        Me.versionLabel.AutoSize = True
        Me.versionLabel.BackColor = System.Drawing.Color.Transparent
        Me.versionLabel.ForeColor = System.Drawing.Color.White
        Me.versionLabel.Location = New System.Drawing.Point(44, 51)
        Me.versionLabel.Name = "Label2"
        Me.versionLabel.Size = New System.Drawing.Size(205, 13)
        Me.versionLabel.TabIndex = 14
        Me.versionLabel.Text = "Version: 8, Language: English v8.7.2.23"
        '
        'frmForm3
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(420, 100)
        Me.ControlBox = False
        Me.Controls.Add(Me.versionLabel)
        Me.Controls.Add(Me.titleLabel)
        Me.Controls.Add(Me.progressBar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmForm3"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Enhance My Xbox 360 v8"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
