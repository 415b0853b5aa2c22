Partial Class LegendDialog
    Inherits DialogBase

    Private components As System.ComponentModel.IContainer


    ''' <summary>
    ''' Clean up any resources being used.
    ''' </summary>
    ''' <param name="disposing">true if managed resources should be disposed; otherwise, false.</param>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso (Not components Is Nothing) Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private Sub InitializeComponent()
        Me.legendLabel1 = New System.Windows.Forms.Label()
        Me.legendLabel2 = New System.Windows.Forms.Label()
        Me.legendLabel3 = New System.Windows.Forms.Label()
        Me.legendLabel4 = New System.Windows.Forms.Label()
        Me.legendLabel5 = New System.Windows.Forms.Label()
        Me.legendLabel6 = New System.Windows.Forms.Label()
        Me.legendLabel7 = New System.Windows.Forms.Label()
        Me.closeButton = New DevExpress.XtraEditors.SimpleButton()
        Me.ContentPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'ContentPanel
        '
        Me.ContentPanel.BackColor = System.Drawing.SystemColors.Control
        Me.ContentPanel.Controls.Add(Me.closeButton)
        Me.ContentPanel.Controls.Add(Me.legendLabel7)
        Me.ContentPanel.Controls.Add(Me.legendLabel6)
        Me.ContentPanel.Controls.Add(Me.legendLabel5)
        Me.ContentPanel.Controls.Add(Me.legendLabel4)
        Me.ContentPanel.Controls.Add(Me.legendLabel3)
        Me.ContentPanel.Controls.Add(Me.legendLabel2)
        Me.ContentPanel.Controls.Add(Me.legendLabel1)
        Me.ContentPanel.ForeColor = System.Drawing.Color.Black
        Me.ContentPanel.Size = New System.Drawing.Size(466, 174)
        AddHandler Me.ContentPanel.Paint, New System.Windows.Forms.PaintEventHandler(AddressOf Me.ContentPanel_Paint)
        '
        'legendLabel1
        '
        Me.legendLabel1.AutoSize = True
        Me.legendLabel1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!)
        Me.legendLabel1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.legendLabel1.Location = New System.Drawing.Point(50, 18)
        Me.legendLabel1.Name = "nameColLbl"
        Me.legendLabel1.Size = New System.Drawing.Size(80, 15)
        Me.legendLabel1.TabIndex = 0
        Me.legendLabel1.Text = "nameColLbl"
        '
        'legendLabel2
        '
        Me.legendLabel2.AutoSize = True
        Me.legendLabel2.Font = New System.Drawing.Font("Arial Unicode MS", 9.0!)
        Me.legendLabel2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.legendLabel2.Location = New System.Drawing.Point(50, 62)
        Me.legendLabel2.Name = "descColLbl"
        Me.legendLabel2.Size = New System.Drawing.Size(96, 15)
        Me.legendLabel2.TabIndex = 1
        Me.legendLabel2.Text = "descColLbl"
        '
        'legendLabel3
        '
        Me.legendLabel3.AutoSize = True
        Me.legendLabel3.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.legendLabel3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.legendLabel3.Location = New System.Drawing.Point(50, 84)
        Me.legendLabel3.Name = "descValueLbl"
        Me.legendLabel3.Size = New System.Drawing.Size(125, 15)
        Me.legendLabel3.TabIndex = 2
        Me.legendLabel3.Text = "descValueLbl"
        '
        'legendLabel4
        '
        Me.legendLabel4.AutoSize = True
        Me.legendLabel4.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.legendLabel4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.legendLabel4.Location = New System.Drawing.Point(302, 18)
        Me.legendLabel4.Name = "nameValueLbl"
        Me.legendLabel4.Size = New System.Drawing.Size(109, 15)
        Me.legendLabel4.TabIndex = 3
        Me.legendLabel4.Text = "nameValueLbl"
        '
        'legendLabel5
        '
        Me.legendLabel5.AutoSize = True
        Me.legendLabel5.Font = New System.Drawing.Font("Arial Unicode MS", 9.0!)
        Me.legendLabel5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.legendLabel5.Location = New System.Drawing.Point(302, 40)
        Me.legendLabel5.Name = "partitionValueLbl"
        Me.legendLabel5.Size = New System.Drawing.Size(113, 15)
        Me.legendLabel5.TabIndex = 4
        Me.legendLabel5.Text = "partitionValueLbl"
        '
        'legendLabel6
        '
        Me.legendLabel6.AutoSize = True
        Me.legendLabel6.Font = New System.Drawing.Font("PMingLiU", 9.0!)
        Me.legendLabel6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.legendLabel6.Location = New System.Drawing.Point(50, 40)
        Me.legendLabel6.Name = "partitionColLbl"
        Me.legendLabel6.Size = New System.Drawing.Size(112, 15)
        Me.legendLabel6.TabIndex = 5
        Me.legendLabel6.Text = "partitionColLbl"
        '
        'legendLabel7
        '
        Me.legendLabel7.AutoSize = True
        Me.legendLabel7.Font = New System.Drawing.Font("KaiTi", 9.0!)
        Me.legendLabel7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.legendLabel7.Location = New System.Drawing.Point(302, 62)
        Me.legendLabel7.Name = "failoverValueLbl"
        Me.legendLabel7.Size = New System.Drawing.Size(99, 15)
        Me.legendLabel7.TabIndex = 6
        Me.legendLabel7.Text = "failoverValueLbl"
        '
        'closeButton
        '
        Me.closeButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.closeButton.Location = New System.Drawing.Point(292, 131)
        Me.closeButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me.closeButton.Name = "cancelBtn"
        Me.closeButton.Size = New System.Drawing.Size(162, 31)
        Me.closeButton.TabIndex = 8
        Me.closeButton.Text = "acceptBtn"
        AddHandler Me.closeButton.Click, New System.EventHandler(AddressOf Me.closeButton_Click)
        '
        'LegendDialog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(466, 174)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "descColLbl"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "descColLbl"
        Me.ContentPanel.ResumeLayout(False)
        Me.ContentPanel.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Private legendLabel1 As System.Windows.Forms.Label
    Private legendLabel6 As System.Windows.Forms.Label
    Private legendLabel5 As System.Windows.Forms.Label
    Private legendLabel4 As System.Windows.Forms.Label
    Private legendLabel3 As System.Windows.Forms.Label
    Private legendLabel2 As System.Windows.Forms.Label
    Private legendLabel7 As System.Windows.Forms.Label
    Private closeButton As DevExpress.XtraEditors.SimpleButton
End Class
