Imports System.ComponentModel
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls

Partial Class InfoDialog
    Inherits System.Windows.Forms.Form

    Private components As IContainer
    Private pictureBox As PictureBox
    Private optionCheckEdit As OptionCheckEdit
    Private okButton As SimpleButton

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso (components IsNot Nothing) Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private Sub InitializeComponent()
        Me.pictureBox = New PictureBox()
        Me.okButton = New SimpleButton()
        Me.optionCheckEdit = New OptionCheckEdit()
        DirectCast(Me.pictureBox, ISupportInitialize).BeginInit()
        DirectCast(Me.optionCheckEdit.Properties, ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pictureBox1
        '
        Me.pictureBox.Location = New Global.System.Drawing.Point(-1, -1)
        Me.pictureBox.Name = "pictureBox1"
        Me.pictureBox.Size = New Global.System.Drawing.Size(540, 270)
        Me.pictureBox.TabIndex = 0
        Me.pictureBox.TabStop = False
        '
        'simpleButton1
        '
        Me.okButton.DialogResult = Global.System.Windows.Forms.DialogResult.Cancel
        Me.okButton.Location = New Global.System.Drawing.Point(388, 277)
        Me.okButton.Name = "simpleButton1"
        Me.okButton.Size = New Global.System.Drawing.Size(139, 31)
        Me.okButton.TabIndex = 3
        Me.okButton.Text = "simpleButton1"
        AddHandler Me.okButton.Click, New System.EventHandler(AddressOf Me.okButton_Click)
        '
        'booleanCheckedComboBoxEdit1
        '
        Me.optionCheckEdit.Inverted = False
        Me.optionCheckEdit.Location = New Global.System.Drawing.Point(12, 275)
        Me.optionCheckEdit.MaximumSize = New Global.System.Drawing.Size(1000, 30)
        Me.optionCheckEdit.Name = "BT_CF_FC"
        Me.optionCheckEdit.Properties.Appearance.BackColor = Global.System.Drawing.Color.Transparent
        Me.optionCheckEdit.Properties.Appearance.ForeColor = Global.System.Drawing.SystemColors.ControlText
        Me.optionCheckEdit.Properties.Appearance.Options.UseBackColor = True
        Me.optionCheckEdit.Properties.Appearance.Options.UseForeColor = True
        Me.optionCheckEdit.Properties.BorderStyle = Global.DevExpress.XtraEditors.Controls.BorderStyles.Default
        Me.optionCheckEdit.Properties.Caption = "BT_CF_FC"
        Me.optionCheckEdit.Properties.LookAndFeel.SkinName = "WXI"
        Me.optionCheckEdit.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.optionCheckEdit.Size = New Global.System.Drawing.Size(300, 19)
        Me.optionCheckEdit.TabIndex = 2
        Me.optionCheckEdit.Tweaker = Nothing
        Me.optionCheckEdit.AppliesChanges = True
        '
        'TemperatureSettings
        '
        Me.AcceptButton = Me.okButton
        Me.AutoScaleDimensions = New Global.System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = Global.System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = Global.System.Drawing.Color.White
        Me.CancelButton = Me.okButton
        Me.ClientSize = New Global.System.Drawing.Size(539, 315)
        Me.Controls.Add(Me.okButton)
        Me.Controls.Add(Me.optionCheckEdit)
        Me.Controls.Add(Me.pictureBox)
        Me.FormBorderStyle = Global.System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "BT_CF_FC"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = Global.System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "BT_CF_FC"
        DirectCast(Me.pictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        DirectCast(Me.optionCheckEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
