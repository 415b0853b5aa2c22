Partial Class OptionsPanel
    ''' <summary> 
    ''' Required designer variable.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary> 
    ''' Clean up any resources being used.
    ''' </summary>
    ''' <param name="disposing">true if managed resources should be disposed; otherwise, false.</param>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso (components IsNot Nothing) Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

#Region "Component Designer generated code"

    ''' <summary> 
    ''' Required method for Designer support - do not modify 
    ''' the contents of this method with the code editor.
    ''' </summary>
    Private Sub InitializeComponent()
        Me.groupBoxRun = New System.Windows.Forms.GroupBox()
        Me.groupBoxRunOnce = New System.Windows.Forms.GroupBox()
        Me.SuspendLayout()
        '
        'groupBoxHeader
        '
        Me.HeaderLabel.Location = New System.Drawing.Point(0, 0)
        Me.HeaderLabel.Size = New System.Drawing.Size(526, 18)
        '
        'groupBoxRun
        '
        Me.groupBoxRun.Location = New System.Drawing.Point(3, 47)
        Me.groupBoxRun.Name = "groupBoxRun"
        Me.groupBoxRun.Size = New System.Drawing.Size(518, 169)
        Me.groupBoxRun.TabIndex = 6
        Me.groupBoxRun.TabStop = False
        Me.groupBoxRun.Text = "Run"
        '
        'groupBoxRunOnce
        '
        Me.groupBoxRunOnce.Location = New System.Drawing.Point(3, 225)
        Me.groupBoxRunOnce.Name = "groupBoxRunOnce"
        Me.groupBoxRunOnce.Size = New System.Drawing.Size(518, 169)
        Me.groupBoxRunOnce.TabIndex = 7
        Me.groupBoxRunOnce.TabStop = False
        Me.groupBoxRunOnce.Text = "RunOnce"
        '
        'OptionsPanel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.pageTitle = Localizator.SG.Tr("WinStartup", 1562)
        Me.Controls.Add(Me.groupBoxRun)
        Me.Controls.Add(Me.groupBoxRunOnce)
        Me.Name = "StartupSettingsSubGroup"
        Me.Size = New System.Drawing.Size(524, 397)
        Me.Controls.SetChildIndex(Me.groupBoxRunOnce, 0)
        Me.Controls.SetChildIndex(Me.groupBoxRun, 0)
        Me.Controls.SetChildIndex(Me.HeaderLabel, 0)
        Me.ResumeLayout(False)

    End Sub

#End Region

    Private groupBoxRun As System.Windows.Forms.GroupBox
    Private groupBoxRunOnce As System.Windows.Forms.GroupBox

End Class
