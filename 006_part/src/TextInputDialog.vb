Public Partial Class TextInputDialog

    Public Sub New()

        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
        Init()

    End Sub

    Private Sub Init()
        Me.simpleButtonAdd.Text = Localizator.SG.Tr("Button", 1269)
        Me.simpleButtonCancel.Text = Localizator.SG.Tr("Button", 1016)
        Me.Text = Localizator.SG.Tr("ContextMenu", 1563)
    End Sub

    Private Sub SimpleButtonCancelClick(ByVal sender As Object, ByVal e As EventArgs)
        Me.Close()
    End Sub
End Class
