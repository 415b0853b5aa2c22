Imports DevExpress.XtraEditors

Partial Class ActionRowControl
    Inherits UserControl

    Private components As System.ComponentModel.IContainer
    Private btnState As SimpleButton
    Private btnActionButton As SimpleButton
    Private grCaption As GroupControl
    Private lbl_Description As Label

    Protected Overrides Sub Dispose(disposing As Boolean)
        If disposing AndAlso (components IsNot Nothing) Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private Sub InitializeComponent()
        Me.btnState = New DevExpress.XtraEditors.SimpleButton()
        Me.btnActionButton = New DevExpress.XtraEditors.SimpleButton()
        Me.grCaption = New DevExpress.XtraEditors.GroupControl()
        Me.lbl_Description = New System.Windows.Forms.Label()
        CType(Me.grCaption, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grCaption.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnState
        '
        Me.btnState.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnState.Location = New System.Drawing.Point(632, 3)
        Me.btnState.LookAndFeel.SkinName = "Money Twins"
        Me.btnState.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btnState.Name = "btnState"
        Me.btnState.Size = New System.Drawing.Size(15, 15)
        Me.btnState.TabIndex = 0
        Me.btnState.ToolTip = "Click to change the current state"
        AddHandler Me.btnState.Click, AddressOf Me.CurrentState_Click
        '
        'btnActionButton
        '
        Me.btnActionButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnActionButton.Location = New System.Drawing.Point(502, 35)
        Me.btnActionButton.LookAndFeel.SkinName = "Money Twins"
        Me.btnActionButton.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btnActionButton.Name = "btnActionButton"
        Me.btnActionButton.Size = New System.Drawing.Size(145, 25)
        Me.btnActionButton.TabIndex = 1
        Me.btnActionButton.Text = "REBOOT REQUIRED"
        AddHandler Me.btnActionButton.Click, AddressOf Me.btnActionButton_Click
        '
        'grCaption
        '
        Me.grCaption.Appearance.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grCaption.Appearance.Options.UseForeColor = True
        Me.grCaption.AppearanceCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grCaption.AppearanceCaption.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grCaption.AppearanceCaption.Options.UseFont = True
        Me.grCaption.AppearanceCaption.Options.UseForeColor = True
        Me.grCaption.Controls.Add(Me.btnActionButton)
        Me.grCaption.Controls.Add(Me.lbl_Description)
        Me.grCaption.Controls.Add(Me.btnState)
        Me.grCaption.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grCaption.Location = New System.Drawing.Point(0, 0)
        Me.grCaption.LookAndFeel.SkinName = "DevExpress Style"
        Me.grCaption.LookAndFeel.UseDefaultLookAndFeel = False
        Me.grCaption.Name = "grCaption"
        Me.grCaption.Size = New System.Drawing.Size(652, 65)
        Me.grCaption.TabIndex = 4
        Me.grCaption.Text = "DevExpress Style"
        AddHandler Me.grCaption.MouseMove, AddressOf Me.grCaption_MouseMove
        '
        'lbl_Description
        '
        Me.lbl_Description.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Description.Location = New System.Drawing.Point(3, 24)
        Me.lbl_Description.Name = "lbl_Description"
        Me.lbl_Description.Size = New System.Drawing.Size(493, 39)
        Me.lbl_Description.TabIndex = 2
        Me.lbl_Description.Text = "No tweaks avaliable"
        '
        'ActionRowControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(223, 240, 248)
        Me.Controls.Add(Me.grCaption)
        Me.ForeColor = System.Drawing.SystemColors.ActiveBorder
        Me.Name = "ComponentGroupControl"
        Me.Size = New System.Drawing.Size(652, 65)
        AddHandler Me.Click, AddressOf Me.ActionRowControl_Click
        CType(Me.grCaption, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grCaption.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
