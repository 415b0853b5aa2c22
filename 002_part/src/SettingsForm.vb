''' <summary>
''' The Settings dialog: the program's own settings that the code reads
''' </summary>
Public Class SettingsForm
    Inherits DialogBase

    Public Sub New()
        Dim confirmExit As New OptionCheckEdit()
        confirmExit.Text = Localizator.SG.Tr("Ask before exit", 2716)
        confirmExit.Tweaker = New ConfirmExitSetting()
        confirmExit.Dock = DockStyle.Top
        Dim fahrenheit As New OptionCheckEdit()
        fahrenheit.Text = Localizator.SG.Tr("BT_CF_FC", 1387)
        fahrenheit.Tweaker = New NamedBooleanTweaker("configF", False)
        fahrenheit.Dock = DockStyle.Top
        Dim okButton As New Button()
        okButton.Text = Localizator.SG.Tr("OK", 1011)
        okButton.DialogResult = DialogResult.OK
        okButton.Dock = DockStyle.Bottom
        ContentPanel.Controls.Add(fahrenheit)
        ContentPanel.Controls.Add(confirmExit)
        ContentPanel.Controls.Add(okButton)
        AcceptButton = okButton
        Text = Localizator.SG.Tr("Settings", 1075)
    End Sub

    ''' <summary>
    ''' Whether closing the main window asks about running tasks, unsaved changes and the trial
    ''' </summary>
    Private Class ConfirmExitSetting
        Implements Interfaces.IBooleanTweaker

        Public ReadOnly Property Name As String Implements Interfaces.ITweak.Name
            Get
                Return Localizator.SG.Tr("Ask before exit", 2716)
            End Get
        End Property

        Public ReadOnly Property Description As String Implements Interfaces.ITweak.Description
            Get
                Return ""
            End Get
        End Property

        Public Property Value As Boolean Implements Interfaces.IBooleanTweaker.Value
            Get
                Return MainForm.ConfirmExit
            End Get
            Set(ByVal value As Boolean)
                MainForm.ConfirmExit = value
            End Set
        End Property
    End Class
End Class
