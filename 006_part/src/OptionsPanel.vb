Partial Public Class OptionsPanel
    Inherits BaseUserControl

    Public Sub New()

        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
        Init()

    End Sub

    Private Sub Init()
        MyBase.pageTitle = Localizator.SG.Tr("WinStartup", 1562)
    End Sub
End Class
