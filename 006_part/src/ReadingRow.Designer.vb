<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ReadingRow
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Me.lblID = New System.Windows.Forms.Label
        Me.lblValue = New System.Windows.Forms.Label
        Me.lblWorst = New System.Windows.Forms.Label
        Me.edValue = New DevExpress.XtraEditors.TextEdit
        Me.edWorst = New DevExpress.XtraEditors.TextEdit
        Me.edThresh = New DevExpress.XtraEditors.TextEdit
        CType(Me.edValue.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edWorst.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edThresh.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblID
        '
        Me.lblID.AutoEllipsis = True
        Me.lblID.Location = New System.Drawing.Point(3, 0)
        Me.lblID.Name = "lblID"
        Me.lblID.Size = New System.Drawing.Size(101, 20)
        Me.lblID.TabIndex = 1
        Me.lblID.Text = "Attribute Name"
        Me.lblID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblValue
        '
        Me.lblValue.AutoSize = True
        Me.lblValue.Location = New System.Drawing.Point(198, 3)
        Me.lblValue.Name = "lblValue"
        Me.lblValue.Size = New System.Drawing.Size(24, 13)
        Me.lblValue.TabIndex = 4
        Me.lblValue.Text = "Now"
        Me.lblValue.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblWorst
        '
        Me.lblWorst.AutoSize = True
        Me.lblWorst.Location = New System.Drawing.Point(304, 3)
        Me.lblWorst.Name = "lblWorst"
        Me.lblWorst.Size = New System.Drawing.Size(27, 13)
        Me.lblWorst.TabIndex = 6
        Me.lblWorst.Text = "Best"
        Me.lblWorst.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'edValue
        '
        Me.edValue.Location = New System.Drawing.Point(110, 1)
        Me.edValue.Name = "edValue"
        Me.edValue.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.edValue.Properties.Appearance.Options.UseBackColor = True
        Me.edValue.Properties.Appearance.Options.UseTextOptions = True
        Me.edValue.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.edValue.Properties.ReadOnly = True
        Me.edValue.Size = New System.Drawing.Size(85, 20)
        Me.edValue.TabIndex = 26
        '
        'edWorst
        '
        Me.edWorst.Location = New System.Drawing.Point(224, 1)
        Me.edWorst.Name = "edWorst"
        Me.edWorst.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.edWorst.Properties.Appearance.Options.UseBackColor = True
        Me.edWorst.Properties.Appearance.Options.UseTextOptions = True
        Me.edWorst.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.edWorst.Properties.ReadOnly = True
        Me.edWorst.Size = New System.Drawing.Size(75, 20)
        Me.edWorst.TabIndex = 27
        '
        'edThresh
        '
        Me.edThresh.Location = New System.Drawing.Point(333, 1)
        Me.edThresh.Name = "edThresh"
        Me.edThresh.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.edThresh.Properties.Appearance.Options.UseBackColor = True
        Me.edThresh.Properties.Appearance.Options.UseTextOptions = True
        Me.edThresh.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.edThresh.Properties.ReadOnly = True
        Me.edThresh.Size = New System.Drawing.Size(75, 20)
        Me.edThresh.TabIndex = 28
        '
        'Smart_Row
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.edThresh)
        Me.Controls.Add(Me.edWorst)
        Me.Controls.Add(Me.edValue)
        Me.Controls.Add(Me.lblWorst)
        Me.Controls.Add(Me.lblValue)
        Me.Controls.Add(Me.lblID)
        Me.Name = "Smart_Row"
        Me.Size = New System.Drawing.Size(412, 22)
        CType(Me.edValue.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edWorst.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edThresh.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private lblID As System.Windows.Forms.Label
    Private lblValue As System.Windows.Forms.Label
    Private lblWorst As System.Windows.Forms.Label
    Private edValue As DevExpress.XtraEditors.TextEdit
    Private edWorst As DevExpress.XtraEditors.TextEdit
    Private edThresh As DevExpress.XtraEditors.TextEdit

End Class
