<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ReadingGroupPanel
    Inherits BaseUserControl

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub


    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Private components As System.ComponentModel.IContainer
    Private mPanel As System.Windows.Forms.Panel
    Private Sub InitializeComponent()
        Me.mPanel = New System.Windows.Forms.Panel
        Me.SuspendLayout()
        '
        'SMARTPage_HDD
        '
        Me.HeaderLabel.Location = New System.Drawing.Point(0, 0)
        Me.HeaderLabel.Size = New System.Drawing.Size(577, 18)
        Me.HeaderLabel.Text = ""
        '
        'mPanel
        '
        Me.mPanel.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.mPanel.AutoScroll = True
        Me.mPanel.Location = New System.Drawing.Point(3, 21)
        Me.mPanel.Name = "mPanel"
        Me.mPanel.Size = New System.Drawing.Size(574, 351)
        Me.mPanel.TabIndex = 6
        '
        'SMARTPage_HDD
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.pageTitle = ""
        Me.Controls.Add(Me.mPanel)
        Me.Name = "SMARTPage_HDD"
        Me.Size = New System.Drawing.Size(577, 375)
        Me.Controls.SetChildIndex(Me.mPanel, 0)
        Me.Controls.SetChildIndex(Me.HeaderLabel, 0)
        Me.ResumeLayout(False)

    End Sub

End Class
