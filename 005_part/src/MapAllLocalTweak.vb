''' <summary>
''' Turns the MapAllLocal DWORD under the Internet Settings ZoneMap key in HKEY_LOCAL_MACHINE on and
''' off through RegistryHelper, storing 4 for on and 2 for off. The getter reads the state back by
''' testing for 4. Title and Description both pass the id 2333.
''' </summary>
<Interfaces.VistaOnly()> Public Class MapAllLocalTweak
    Implements Interfaces.IBooleanTweaker
    Public ReadOnly Property Title() As String Implements Interfaces.ITweak.Name
        Get
            Return Localizator.SG.Tr("", 2333, New Object() {})
        End Get
    End Property
    Public ReadOnly Property Description() As String Implements Interfaces.ITweak.Description
        Get
            Return Localizator.SG.Tr("", 2333, New Object() {})
        End Get
    End Property
    Public Property Enabled() As Boolean Implements Interfaces.IBooleanTweaker.Value
        Get
            ' A missing entry reads as 0 and so as off. Any stored number except 4, including the
            ' 2 written by the off branch, also yields False.
            Dim level As Integer = Convert.ToInt32(RegistryHelper.GetValue(Microsoft.Win32.Registry.LocalMachine, "SOFTWARE\Microsoft\Windows\CurrentVersion\Internet Settings\ZoneMap", "MapAllLocal", 0))
            Return level = 4
        End Get
        Set(ByVal Value As Boolean)
            If Value Then
                RegistryHelper.SetValue(Microsoft.Win32.Registry.LocalMachine, "SOFTWARE\Microsoft\Windows\CurrentVersion\Internet Settings\ZoneMap", "MapAllLocal", 4, Microsoft.Win32.RegistryValueKind.DWord)
            Else
                ' Off keeps the entry present with the value 2 instead of removing it.
                RegistryHelper.SetValue(Microsoft.Win32.Registry.LocalMachine, "SOFTWARE\Microsoft\Windows\CurrentVersion\Internet Settings\ZoneMap", "MapAllLocal", 2, Microsoft.Win32.RegistryValueKind.DWord)
            End If
        End Set
    End Property
End Class
