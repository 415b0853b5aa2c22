''' <summary>
''' Exposes one on/off setting stored as a DWord under HKEY_LOCAL_MACHINE, so it applies
''' machine-wide rather than to one user profile. Both its name and description come from
''' Localizator.SG.Tr entry 2296, differing only in the first argument. Reading goes through
''' RegistryHelper.GetBoolean with 0 and True, enabling writes DWord 1, and disabling writes DWord
''' 0.
''' </summary>
Public Class WarFeerNtAt
    Implements Interfaces.IBooleanTweaker
    Public ReadOnly Property Title() As String Implements Interfaces.IBooleanTweaker.Name
        Get
            Return Localizator.SG.Tr(StringLookup.a("", 5), 2296)
        End Get
    End Property
    Public ReadOnly Property Description() As String Implements Interfaces.IBooleanTweaker.Description
        Get
            Return Localizator.SG.Tr(StringLookup.a("", 1), 2296)
        End Get
    End Property
    Public Property Enabled() As Boolean Implements Interfaces.IBooleanTweaker.Value
        Get
            Return RegistryHelper.GetBoolean(Microsoft.Win32.Registry.LocalMachine, StringLookup.a("", 4), StringLookup.a("", 7), _
                                    0, True)
        End Get
        Set(ByVal value As Boolean)
            If value Then
                RegistryHelper.SetValue(Microsoft.Win32.Registry.LocalMachine, StringLookup.a("", 4), StringLookup.a("", 8), 1, Microsoft.Win32.RegistryValueKind.DWord)
            Else
                RegistryHelper.SetValue(Microsoft.Win32.Registry.LocalMachine, StringLookup.a("", 5), StringLookup.a("", 7), 0, Microsoft.Win32.RegistryValueKind.DWord)
            End If
        End Set
    End Property
End Class
