Partial Public Class StackPanel
    Private components As System.ComponentModel.IContainer
    Private lblCaption As Label
    Private lblFails As System.Windows.Forms.Label

    Protected Overrides Sub Dispose(disposing As Boolean)
        If disposing AndAlso (components IsNot Nothing) Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private Sub InitializeComponent()
        Me.lblCaption = New System.Windows.Forms.Label()
        Me.lblFails = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'lblCaption
        '
        Me.lblCaption.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lblCaption.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lblCaption.ForeColor = System.Drawing.Color.Black
        Me.lblCaption.Location = New System.Drawing.Point(-1, 0)
        Me.lblCaption.Name = "lblCaption"
        Me.lblCaption.Size = New System.Drawing.Size(352, 17)
        Me.lblCaption.TabIndex = 0
        Me.lblCaption.Text = "Label"
        Me.lblCaption.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblFails
        '
        Me.lblFails.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFails.AutoSize = True
        Me.lblFails.Location = New System.Drawing.Point(316, 217)
        Me.lblFails.Name = "lblFails"
        Me.lblFails.Size = New System.Drawing.Size(35, 13)
        Me.lblFails.TabIndex = 2
        Me.lblFails.Text = Localizator.SG.Tr("fails", 1190, New Object() {})
        Me.lblFails.Visible = False
        '
        'StackPanel
        '
        Me.Controls.Add(Me.lblFails)
        Me.Controls.Add(Me.lblCaption)
        Me.DoubleBuffered = True
        Me.Name = "ImplementationControlBase"
        Me.Size = New System.Drawing.Size(351, 230)
        AddHandler Me.Paint, New System.Windows.Forms.PaintEventHandler(AddressOf Me.PaintWatermark)
        AddHandler Me.Resize, New System.EventHandler(AddressOf Me.StackPanel_Resize)
        AddHandler Me.SizeChanged, New System.EventHandler(AddressOf Me.StackPanel_SizeChanged)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
