''' <summary>
''' Switches the EnableDCOM entry under Software\Microsoft\OLE in HKEY_LOCAL_MACHINE through
''' RegistryHelper. It writes the DWORD 1 for on and 0 for off and reads the state back with
''' RegistryHelper.GetBoolean.
''' </summary>
Public Class EnableDcomTweak
    Implements Interfaces.IBooleanTweaker
    Public ReadOnly Property Title() As String Implements Interfaces.ITweak.Name
        Get
            Return Localizator.SG.Tr("", 2324, New Object() {})
        End Get
    End Property
    Public ReadOnly Property Description() As String Implements Interfaces.ITweak.Description
        Get
            Return Localizator.SG.Tr("", 2325, New Object() {})
        End Get
    End Property
    Public Property Enabled() As Boolean Implements Interfaces.IBooleanTweaker.Value
        Get
            Return RegistryHelper.GetBoolean(Microsoft.Win32.Registry.LocalMachine, "Software\Microsoft\OLE", "EnableDCOM", 0, True)
        End Get
        Set(ByVal Value As Boolean)
            ' Both branches write a DWORD, so the entry exists after any assignment. True stores 1
            ' and False stores 0.
            If Value Then
                RegistryHelper.SetValue(Microsoft.Win32.Registry.LocalMachine, "Software\Microsoft\OLE", "EnableDCOM", 1, Microsoft.Win32.RegistryValueKind.DWord)
            Else
                RegistryHelper.SetValue(Microsoft.Win32.Registry.LocalMachine, "Software\Microsoft\OLE", "EnableDCOM", 0, Microsoft.Win32.RegistryValueKind.DWord)
            End If
        End Set
    End Property
End Class
