''' <summary>
''' Exposes one on/off setting kept under HKEY_CLASSES_ROOT, named and described by
''' Localizator.SG.Tr entries 2286 and 2287. Reading Enabled turns the key's default value into
''' text, passing 0 as the fallback, and returns True only when it equals a looked-up string.
''' Enabling writes a String default value; disabling removes the whole key rather than clearing
''' that value.
''' </summary>
Public Class WarFeerNtCoA
    Implements Interfaces.IBooleanTweaker
    Public ReadOnly Property Title() As String Implements Interfaces.IBooleanTweaker.Name
        Get
            Return Localizator.SG.Tr(StringLookup.a("", 0), 2286)
        End Get
    End Property
    Public ReadOnly Property Description() As String Implements Interfaces.IBooleanTweaker.Description
        Get
            Return Localizator.SG.Tr(StringLookup.a("", 4), 2287)
        End Get
    End Property
    Public Property Enabled() As Boolean Implements Interfaces.IBooleanTweaker.Value
        Get
            Return StringLookup.a("", 3) = Convert.ToString(RegistryHelper.GetValue(Microsoft.Win32.Registry.ClassesRoot, StringLookup.a("", 7), "", 0))
        End Get
        Set(ByVal value As Boolean)
            If value Then
                RegistryHelper.SetValue(Microsoft.Win32.Registry.ClassesRoot, StringLookup.a("", 8), "", StringLookup.a("", 0), Microsoft.Win32.RegistryValueKind.String)
            Else
                RegistryHelper.DeleteKey(Microsoft.Win32.Registry.ClassesRoot, StringLookup.a("", 5))
            End If
        End Set
    End Property
End Class
