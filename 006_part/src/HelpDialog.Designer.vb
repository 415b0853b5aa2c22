Partial Class HelpDialog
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
        Me.currPasswLbl = New System.Windows.Forms.Label()
        Me.newPasswLbl = New System.Windows.Forms.Label()
        Me.currPasswTB = New DevExpress.XtraEditors.TextEdit()
        Me.newPasswTB = New DevExpress.XtraEditors.TextEdit()
        Me.acceptBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.cancelBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.viewPasswB = New DevExpress.XtraEditors.SimpleButton()
        Me.ContentPanel.SuspendLayout()
        CType(Me.currPasswTB.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.newPasswTB.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ContentPanel
        '
        Me.ContentPanel.Controls.Add(Me.viewPasswB)
        Me.ContentPanel.Controls.Add(Me.cancelBtn)
        Me.ContentPanel.Controls.Add(Me.acceptBtn)
        Me.ContentPanel.Controls.Add(Me.newPasswTB)
        Me.ContentPanel.Controls.Add(Me.currPasswTB)
        Me.ContentPanel.Controls.Add(Me.newPasswLbl)
        Me.ContentPanel.Controls.Add(Me.currPasswLbl)
        Me.ContentPanel.Size = New System.Drawing.Size(495, 173)
        '
        'currPasswLbl
        '
        Me.currPasswLbl.Location = New System.Drawing.Point(13, 17)
        Me.currPasswLbl.Name = "currPasswLbl"
        Me.currPasswLbl.Size = New System.Drawing.Size(124, 13)
        Me.currPasswLbl.TabIndex = 1
        Me.currPasswLbl.Text = "currPasswLbl"
        '
        'newPasswLbl
        '
        Me.newPasswLbl.Location = New System.Drawing.Point(13, 67)
        Me.newPasswLbl.Name = "newPasswLbl"
        Me.newPasswLbl.Size = New System.Drawing.Size(275, 13)
        Me.newPasswLbl.TabIndex = 3
        Me.newPasswLbl.Text = "newPasswLbl"
        '
        'currPasswTB
        '
        Me.currPasswTB.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.currPasswTB.Location = New System.Drawing.Point(16, 33)
        Me.currPasswTB.Name = "currPasswTB"
        Me.currPasswTB.Size = New System.Drawing.Size(467, 20)
        Me.currPasswTB.TabIndex = 0
        '
        'newPasswTB
        '
        Me.newPasswTB.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.newPasswTB.Location = New System.Drawing.Point(16, 83)
        Me.newPasswTB.Name = "newPasswTB"
        Me.newPasswTB.Size = New System.Drawing.Size(467, 20)
        Me.newPasswTB.TabIndex = 1
        '
        'acceptBtn
        '
        Me.acceptBtn.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.acceptBtn.Location = New System.Drawing.Point(197, 131)
        Me.acceptBtn.Name = "acceptBtn"
        Me.acceptBtn.Size = New System.Drawing.Size(140, 30)
        Me.acceptBtn.TabIndex = 2
        Me.acceptBtn.Text = "acceptBtn"
        AddHandler Me.acceptBtn.Click, New System.EventHandler(AddressOf Me.acceptBtn_Click)
        '
        'cancelBtn
        '
        Me.cancelBtn.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cancelBtn.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cancelBtn.Location = New System.Drawing.Point(343, 131)
        Me.cancelBtn.Name = "cancelBtn"
        Me.cancelBtn.Size = New System.Drawing.Size(140, 30)
        Me.cancelBtn.TabIndex = 4
        Me.cancelBtn.Text = "cancelBtn"
        AddHandler Me.cancelBtn.Click, New System.EventHandler(AddressOf Me.cancelBtn_Click)
        '
        'viewPasswB
        '
        Me.viewPasswB.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.viewPasswB.Location = New System.Drawing.Point(31, 131)
        Me.viewPasswB.Name = "cancelBtn"
        Me.viewPasswB.Size = New System.Drawing.Size(154, 30)
        Me.viewPasswB.TabIndex = 3
        Me.viewPasswB.Text = "viewPasswB"
        AddHandler Me.viewPasswB.Click, New System.EventHandler(AddressOf Me.viewPasswB_Click)
        '
        'HelpDialog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.CancelButton = Me.cancelBtn
        Me.ClientSize = New System.Drawing.Size(495, 173)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "cancelBtn"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "currPasswLbl"
        AddHandler Me.Shown, New System.EventHandler(AddressOf Me.HelpDialog_Shown)
        Me.ContentPanel.ResumeLayout(False)
        CType(Me.currPasswTB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.newPasswTB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Private currPasswLbl As System.Windows.Forms.Label
    Private newPasswLbl As System.Windows.Forms.Label
    Private currPasswTB As DevExpress.XtraEditors.TextEdit
    Private newPasswTB As DevExpress.XtraEditors.TextEdit
    Private cancelBtn As DevExpress.XtraEditors.SimpleButton
    Private acceptBtn As DevExpress.XtraEditors.SimpleButton
    Private viewPasswB As DevExpress.XtraEditors.SimpleButton
End Class
