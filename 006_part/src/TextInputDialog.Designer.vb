Partial Class TextInputDialog
    Inherits DevExpress.XtraEditors.XtraForm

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

#Region "Windows Form Designer generated code"

    ''' <summary>
    ''' Required method for Designer support - do not modify
    ''' the contents of this method with the code editor.
    ''' </summary>
    Private Sub InitializeComponent()
        Me.simpleButtonAdd = New DevExpress.XtraEditors.SimpleButton()
        Me._inputEdit = New DevExpress.XtraEditors.TextEdit()
        Me.simpleButtonCancel = New DevExpress.XtraEditors.SimpleButton()
        CType(Me._inputEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'simpleButtonAdd
        '
        Me.simpleButtonAdd.DialogResult = System.Windows.Forms.DialogResult.Yes
        Me.simpleButtonAdd.Location = New System.Drawing.Point(247, 61)
        Me.simpleButtonAdd.LookAndFeel.SkinName = "Blue"
        Me.simpleButtonAdd.LookAndFeel.UseDefaultLookAndFeel = False
        Me.simpleButtonAdd.Name = "simpleButtonAdd"
        Me.simpleButtonAdd.Size = New System.Drawing.Size(136, 28)
        Me.simpleButtonAdd.TabIndex = 5
        Me.simpleButtonAdd.Text = Localizator.SG.Tr("Button", 1269)
        '
        '_inputEdit
        '
        Me._inputEdit.Location = New System.Drawing.Point(12, 17)
        Me._inputEdit.Name = "displayName"
        Me._inputEdit.Size = New System.Drawing.Size(458, 21)
        Me._inputEdit.TabIndex = 3
        '
        'simpleButtonCancel
        '
        Me.simpleButtonCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.simpleButtonCancel.Location = New System.Drawing.Point(92, 61)
        Me.simpleButtonCancel.LookAndFeel.SkinName = "Office 2007 Silver"
        Me.simpleButtonCancel.LookAndFeel.UseDefaultLookAndFeel = False
        Me.simpleButtonCancel.Name = "simpleButtonCancel"
        Me.simpleButtonCancel.Size = New System.Drawing.Size(136, 28)
        Me.simpleButtonCancel.TabIndex = 6
        Me.simpleButtonCancel.Text = Localizator.SG.Tr("Button", 1016)
        AddHandler Me.simpleButtonCancel.Click, New System.EventHandler(AddressOf SimpleButtonCancelClick)
        '
        'TextInputDialog
        '
        Me.AcceptButton = Me.simpleButtonAdd
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.simpleButtonCancel
        Me.ClientSize = New System.Drawing.Size(482, 105)
        Me.Controls.Add(Me.simpleButtonCancel)
        Me.Controls.Add(Me.simpleButtonAdd)
        Me.Controls.Add(Me._inputEdit)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.LookAndFeel.SkinName = "iMaginary"
        Me.LookAndFeel.UseDefaultLookAndFeel = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AddToStartup"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = Localizator.SG.Tr("ContextMenu", 1563)
        CType(Me._inputEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

    Private simpleButtonAdd As DevExpress.XtraEditors.SimpleButton
    Public _inputEdit As DevExpress.XtraEditors.TextEdit
    Private simpleButtonCancel As DevExpress.XtraEditors.SimpleButton
End Class
