''' <summary>
''' Exposes one on/off setting stored as a DWord under HKEY_CURRENT_USER, named and described by
''' Localizator.SG.Tr entries 2292 and 2293. Reading Enabled passes RegistryHelper.GetBoolean the
''' same looked-up string as both key path and value name, plus 0 and True. Enabling writes DWord 1
''' and disabling writes DWord 0, each branch again taking its key and value name from lookups
''' rather than deleting the value.
''' </summary>
Public Class WarFeerVuc
    Implements Interfaces.IBooleanTweaker
    Public ReadOnly Property Title() As String Implements Interfaces.IBooleanTweaker.Name
        Get
            Return Localizator.SG.Tr(StringLookup.a("", 5), 2292)
        End Get
    End Property
    Public ReadOnly Property Description() As String Implements Interfaces.IBooleanTweaker.Description
        Get
            Return Localizator.SG.Tr(StringLookup.a("", 6), 2293)
        End Get
    End Property
    Public Property Enabled() As Boolean Implements Interfaces.IBooleanTweaker.Value
        Get
            Return RegistryHelper.GetBoolean(Microsoft.Win32.Registry.CurrentUser, _
                                    StringLookup.a("", 3), StringLookup.a("", 3), _
                                    0, True)
        End Get
        Set(ByVal value As Boolean)
            If value Then
                RegistryHelper.SetValue(Microsoft.Win32.Registry.CurrentUser, StringLookup.a("", 6), StringLookup.a("", 2), _
                                  1, Microsoft.Win32.RegistryValueKind.DWord)
            Else
                RegistryHelper.SetValue(Microsoft.Win32.Registry.CurrentUser, StringLookup.a("", 1), StringLookup.a("", 1), _
                                 0, Microsoft.Win32.RegistryValueKind.DWord)
            End If
        End Set
    End Property
End Class
