''' <summary>
''' A per-user interval setting for WaitToKillAppTimeout under Control Panel\Desktop, reported as
''' 2000 to 20000 in steps of 2000, with its name and description from string-table ids 2327 and
''' 2328. It reads the value as a number and writes it back as decimal text.
''' </summary>
Public Class UserWaitToKillAppTimeoutSetting
    Implements Interfaces.IIntervalSelecter
    Public ReadOnly Property Title() As String Implements Interfaces.ITweak.Name
        Get
            Return Localizator.SG.Tr("", 2327, New Object() {})
        End Get
    End Property
    Public ReadOnly Property Description() As String Implements Interfaces.ITweak.Description
        Get
            Return Localizator.SG.Tr("", 2328, New Object() {})
        End Get
    End Property
    Public Property Value() As Integer Implements Interfaces.IIntervalSelecter.Value
        Get
            ' Convert.ToInt32 parses the stored text. A missing value gives 5000, which is not on
            ' the 2000-step grid that starts at 2000.
            Return Convert.ToInt32(RegistryHelper.GetValue(Microsoft.Win32.Registry.CurrentUser, "Control Panel\Desktop", "WaitToKillAppTimeout", 5000))
        End Get
        Set(ByVal Value As Integer)
            ' Written as given, with no check against the bounds below. A stored value outside
            ' 2000 to 20000 is read back unchanged.
            RegistryHelper.SetValue(Microsoft.Win32.Registry.CurrentUser, "Control Panel\Desktop", "WaitToKillAppTimeout", Value, Microsoft.Win32.RegistryValueKind.String)
        End Set
    End Property
    Public ReadOnly Property MaximumValue() As Integer Implements Interfaces.IIntervalSelecter.Maximum
        Get
            Return 20000
        End Get
    End Property
    Public ReadOnly Property MinimumValue() As Integer Implements Interfaces.IIntervalSelecter.Minimum
        Get
            Return 2000
        End Get
    End Property
    Public ReadOnly Property StepSize() As Integer Implements Interfaces.IIntervalSelecter.SmallStep
        Get
            Return 2000
        End Get
    End Property
End Class
