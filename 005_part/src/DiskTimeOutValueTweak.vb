''' <summary>
''' Toggles the TimeOutValue DWORD of the Disk service key in HKEY_LOCAL_MACHINE through
''' RegistryHelper. Switching on stores 4 and switching off removes the value, and the getter treats
''' only a stored 4 as on.
''' </summary>
<Interfaces.VistaOnly()> Public Class DiskTimeOutValueTweak
    Implements Interfaces.IBooleanTweaker
    Public ReadOnly Property Title() As String Implements Interfaces.ITweak.Name
        Get
            Return Localizator.SG.Tr("", 2338, New Object() {})
        End Get
    End Property
    Public ReadOnly Property Description() As String Implements Interfaces.ITweak.Description
        Get
            Return Localizator.SG.Tr("", 2339, New Object() {})
        End Get
    End Property
    Public Property Enabled() As Boolean Implements Interfaces.IBooleanTweaker.Value
        Get
            ' After the off branch has deleted the value, this read gets the default 0 and reports
            ' False. Any other stored number, such as 60, also reports False.
            Dim level As Integer = Convert.ToInt32(RegistryHelper.GetValue(Microsoft.Win32.Registry.LocalMachine, "SYSTEM\CurrentControlSet\Services\Disk", "TimeOutValue", 0))
            Return level = 4
        End Get
        Set(ByVal Value As Boolean)
            If Value Then
                RegistryHelper.SetValue(Microsoft.Win32.Registry.LocalMachine, "SYSTEM\CurrentControlSet\Services\Disk", "TimeOutValue", 4, Microsoft.Win32.RegistryValueKind.DWord)
            Else
                ' Deleting the value instead of writing a number leaves the entry absent, which
                ' the getter's default of 0 reads as off.
                RegistryHelper.DeleteValue(Microsoft.Win32.Registry.LocalMachine, "SYSTEM\CurrentControlSet\Services\Disk", "TimeOutValue")
            End If
        End Set
    End Property
End Class
