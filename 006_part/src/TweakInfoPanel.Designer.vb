Imports System.ComponentModel
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports Localizator

Partial Class TweakInfoPanel
  Inherits UserControl

  Private components As IContainer

  Private TitleLabel As Label

  Public TweakCheck As OptionCheckEdit

  Public DetailLabel As Label

  Public OkButton As SimpleButton

  Public CancelButton As SimpleButton

  Public FooterLabel As Label

  Protected Overrides Sub Dispose(ByVal disposing As Boolean)
    If disposing AndAlso Me.components IsNot Nothing Then
      Me.components.Dispose()
    End If
    MyBase.Dispose(disposing)
  End Sub

  Private Sub InitializeComponent()
    Me.TitleLabel = New Label()
    Me.DetailLabel = New Label()
    Me.OkButton = New SimpleButton()
    Me.CancelButton = New SimpleButton()
    Me.TweakCheck = New OptionCheckEdit()
    Me.FooterLabel = New Label()
    CType(Me.TweakCheck.Properties, ISupportInitialize).BeginInit()
    MyBase.SuspendLayout()
    Me.TitleLabel.AutoSize = True
    Me.TitleLabel.ForeColor = Color.Navy
    Me.TitleLabel.Location = New Point(8, 25)
    Me.TitleLabel.Name = StringTable.a(44, 5)
    Me.TitleLabel.Size = New Size(328, 13)
    Me.TitleLabel.TabIndex = 1
    Me.TitleLabel.Text = StringTable.a(3, 4)
    Me.DetailLabel.AutoEllipsis = True
    Me.DetailLabel.ForeColor = SystemColors.ControlDarkDark
    Me.DetailLabel.Location = New Point(0, 45)
    Me.DetailLabel.Name = StringTable.a(44, 5)
    Me.DetailLabel.Size = New Size(145, 13)
    Me.DetailLabel.TabIndex = 5
    Me.DetailLabel.Text = StringTable.a(9, 2)
    Me.DetailLabel.TextAlign = ContentAlignment.MiddleLeft
    Me.OkButton.Appearance.ForeColor = Color.Navy
    Me.OkButton.Appearance.Options.UseForeColor = True
    Me.OkButton.Enabled = False
    Me.OkButton.Location = New Point(558, 23)
    Me.OkButton.LookAndFeel.SkinName = StringTable.a(34, 2)
    Me.OkButton.LookAndFeel.UseDefaultLookAndFeel = False
    Me.OkButton.Name = StringTable.a(34, 2)
    Me.OkButton.Size = New Size(75, 19)
    Me.OkButton.TabIndex = 9
    Me.OkButton.Text = SG.Tr(StringTable.a(44, 5), 1236)
    Me.CancelButton.Appearance.ForeColor = Color.Navy
    Me.CancelButton.Appearance.Options.UseForeColor = True
    Me.CancelButton.Enabled = False
    Me.CancelButton.Location = New Point(439, 23)
    Me.CancelButton.LookAndFeel.SkinName = StringTable.a(56, 4)
    Me.CancelButton.LookAndFeel.UseDefaultLookAndFeel = False
    Me.CancelButton.Name = StringTable.a(49, 0)
    Me.CancelButton.Size = New Size(99, 19)
    Me.CancelButton.TabIndex = 10
    Me.CancelButton.Text = SG.Tr(StringTable.a(49, 0), 1307)
    Me.TweakCheck.Inverted = False
    Me.TweakCheck.Location = New Point(0, 0)
    Me.TweakCheck.Name = StringTable.a(34, 2)
    Me.TweakCheck.Properties.Appearance.BackColor = Color.Transparent
    Me.TweakCheck.Properties.Appearance.ForeColor = Color.Navy
    Me.TweakCheck.Properties.Appearance.Options.UseBackColor = True
    Me.TweakCheck.Properties.Appearance.Options.UseForeColor = True
    Me.TweakCheck.Properties.BorderStyle = BorderStyles.Default
    Me.TweakCheck.Properties.Caption = SG.Tr(StringTable.a(56, 4), 1311)
    Me.TweakCheck.Properties.LookAndFeel.SkinName = StringTable.a(49, 0)
    Me.TweakCheck.Properties.LookAndFeel.UseDefaultLookAndFeel = False
    Me.TweakCheck.Size = New Size(48, 18)
    Me.TweakCheck.TabIndex = 7
    Me.TweakCheck.Tweaker = Nothing
    Me.TweakCheck.AppliesChanges = True
    Me.FooterLabel.AutoEllipsis = True
    Me.FooterLabel.ForeColor = SystemColors.ControlDarkDark
    Me.FooterLabel.Location = New Point(-3, 90)
    Me.FooterLabel.Name = StringTable.a(34, 2)
    Me.FooterLabel.Size = New Size(145, 13)
    Me.FooterLabel.TabIndex = 12
    Me.FooterLabel.TextAlign = ContentAlignment.MiddleCenter
    MyBase.AutoScaleDimensions = New SizeF(6!, 13!)
    MyBase.AutoScaleMode = AutoScaleMode.Font
    MyBase.Controls.Add(Me.FooterLabel)
    MyBase.Controls.Add(Me.CancelButton)
    MyBase.Controls.Add(Me.OkButton)
    MyBase.Controls.Add(Me.TweakCheck)
    MyBase.Controls.Add(Me.DetailLabel)
    MyBase.Controls.Add(Me.TitleLabel)
    MyBase.Name = StringTable.a(49, 0)
    MyBase.RightToLeft = RightToLeft.No
    MyBase.Size = New Size(661, 113)
    CType(Me.TweakCheck.Properties, ISupportInitialize).EndInit()
    MyBase.ResumeLayout(False)
    MyBase.PerformLayout()
  End Sub

End Class
